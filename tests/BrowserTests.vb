Imports System.Globalization
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Interactions
Imports OpenQA.Selenium.Support.UI

''' <summary>
''' The discharge job in headless Chromium through the running site.
''' </summary>
Public Class BrowserTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new instance for each test, so each test gets its own browser, which Dispose
    ''' quits.
    ''' </summary>
    Private ReadOnly driver As ChromeDriver
    ' Up to three days back, within this month, so that the picker shows all the days that it offers.
    Private ReadOnly admitted As Date = Date.Today.AddDays(-Math.Min(3, Date.Today.Day - 1))

    Public Sub New()
        ' The chromium and chromedriver paths are fixed. The flags turn off background networking,
        ' updates and sync, and set the window size the picker is drawn in.
        Dim options As New ChromeOptions With {.BinaryLocation = "/usr/bin/chromium"}
        options.AddArguments("--headless", "--no-sandbox", "--disable-gpu", "--disable-quic", "--no-first-run", "--disable-background-networking",
                             "--disable-component-update", "--disable-sync", "--window-size=1200,900")
        driver = New ChromeDriver(ChromeDriverService.CreateDefaultService("/usr/bin", "chromedriver"), options)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        driver.Quit()
    End Sub

    Private Function Open(ByVal PtNo As String, ByVal AdmitStatus As String) As IWebElement
        ' Spaces before the time are sent as %20. The admit date becomes the picker's earliest
        ' day.
        driver.Navigate().GoToUrl(Url & "/EMR/EmpanelledDischarge.aspx?pt_no=" & PtNo & "&Visitno=V1&extslno=E1&DoCode=D1&AdmitDate=" &
                                  admitted.ToString("dd/MM/yyyy") & "%2009:30%20AM&admitstatus=" & AdmitStatus)
        Return driver.FindElement(By.Id("TxtDate"))
    End Function

    Private Function Shown(ByVal Selector As String) As Boolean
        ' Waits up to ten seconds and retries while the element is not yet found. A timeout throws
        ' rather than returning False.
        Return New WebDriverWait(driver, TimeSpan.FromSeconds(10)).Until(Function(d) d.FindElement(By.CssSelector(Selector)).Displayed)
    End Function

    ''' <summary>Clicks a cell of the picker, once it shows; it redraws its cells now and then.</summary>
    Private Sub Pick(ByVal Selector As String)
        Dim wait As New WebDriverWait(driver, TimeSpan.FromSeconds(10))
        ' Ignoring stale and non-interactable errors lets a click on a cell the picker has just
        ' replaced be retried on the new cell.
        wait.IgnoreExceptionTypes(GetType(StaleElementReferenceException), GetType(ElementNotInteractableException))
        wait.Until(Function(d)
                       d.FindElement(By.CssSelector(Selector)).Click()
                       Return True
                   End Function)
    End Sub

    Private Function StoredDischarge(ByVal PtNo As String) As Object
        ' Joins the three stored fields with '|'. The result is Nothing when the patient has no
        ' discharge row.
        Return Execute("SELECT progress_date || '|' || disc_remarks || '|' || disc_status FROM discharges WHERE pt_no = @p0", PtNo)
    End Function

    <Fact>
    Public Sub Discharge_PickedDateAndRemarks_AreStoredByTheButtonAndByAltS()
        Dim PtNo = AdmittedPatient()
        Dim TxtDate = Open(PtNo, "Y")
        ' The page fills the box with the current time, so only the date part is compared.
        Assert.StartsWith(Date.Now.ToString("dd/MM/yyyy"), TxtDate.GetAttribute("value"))

        TxtDate.Click()
        Assert.True(Shown(".xdsoft_datetimepicker"))
        ' Enabled days run from the admit day to today inclusive: admitted three days back gives 3
        ' + 1 = 4 cells.
        Assert.Equal((Date.Today - admitted).Days + 1, driver.FindElements(By.CssSelector(".xdsoft_date:not(.xdsoft_disabled)")).Count)
        Assert.Equal("0:0,0:10,0:20,0:30,0:40,0:50,1:0", driver.ExecuteScript("return $('.xdsoft_time').map(function () { return $(this).data('hour') + ':' + $(this).data('minute'); }).get().slice(0, 7).join();"))
        ' Ten-minute steps over a day give 24 × 6 = 144 times.
        Assert.Equal(144L, driver.ExecuteScript("return $('.xdsoft_time').length;"))
        Pick(".xdsoft_date:not(.xdsoft_disabled)")
        Pick(".xdsoft_time.xdsoft_current")
        Dim picked = TxtDate.GetAttribute("value")
        ' A 12-hour value whose minutes end in zero, matching the ten-minute steps.
        Assert.Matches("^" & admitted.ToString("dd/MM/yyyy") & " (0\d|1[0-2]):\d0 (AM|PM)$", picked)
        driver.FindElement(By.Id("TxtRemarks")).SendKeys("Recovered")
        driver.FindElement(By.Id("btSave")).Click()

        Assert.True(Shown("#divSaveMessage"))
        ' The stored date is the picked value in 24-hour form, so 03:40 PM would read 15:40.
        Assert.Equal(Date.ParseExact(picked, "dd/MM/yyyy hh:mm tt", CultureInfo.InvariantCulture).ToString("yyyy-MM-dd HH:mm") & "|Recovered|Y", StoredDischarge(PtNo))
        Open(PtNo, "")
        ' This visit now has a discharge row, so the form stays hidden. The undischarged patient
        ' below, opened the same way, can still save.
        Assert.False(driver.FindElement(By.Id("divDischarge")).Displayed)

        Dim Other = AdmittedPatient()
        Dim OtherDate = Open(Other, "").GetAttribute("value")
        driver.FindElement(By.Id("TxtRemarks")).SendKeys("By key")
        ' Alt+S saves just as the button does, using the prefilled date untouched.
        Call New Actions(driver).KeyDown(Keys.Alt).SendKeys("s").KeyUp(Keys.Alt).Perform()

        Assert.True(Shown("#divSaveMessage"))
        Assert.Equal(Date.ParseExact(OtherDate, "dd/MM/yyyy hh:mm tt", CultureInfo.InvariantCulture).ToString("yyyy-MM-dd HH:mm") & "|By key|Y", StoredDischarge(Other))
    End Sub

    <Fact>
    Public Sub Discharge_WithAnEmptyDate_ShowsTheErrorAndStoresNothingUntilADateIsPicked()
        Dim PtNo = AdmittedPatient()
        Dim TxtDate = Open(PtNo, "Y")
        ' An empty date box is the case under test.
        TxtDate.Clear()

        driver.FindElement(By.Id("btSave")).Click()

        Assert.True(Shown("#divErrorMessage"))
        Assert.False(driver.FindElement(By.Id("divSaveMessage")).Displayed)
        ' The failed save stored nothing for this patient.
        Assert.Null(StoredDischarge(PtNo))

        TxtDate.Click()
        ' Picking today refills the box, and the same button then saves and hides the error.
        Pick(".xdsoft_date.xdsoft_today")
        driver.FindElement(By.Id("btSave")).Click()

        Assert.True(Shown("#divSaveMessage"))
        Assert.False(driver.FindElement(By.Id("divErrorMessage")).Displayed)
        Assert.NotNull(StoredDischarge(PtNo))
    End Sub
End Class
