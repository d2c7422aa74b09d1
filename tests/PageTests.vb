''' <summary>
''' Tests the discharge page over plain HTTP without a browser. The rendered HTML is checked for
''' values the server writes into its script, and the EmpanelledDischarge web method is posted JSON
''' directly. Each test makes its own patient through Site, and the results are read back from the
''' discharges table.
''' </summary>
Public Class PageTests
    ''' <summary>
    ''' The page emits this exact script only for an undischarged admission.
    ''' </summary>
    Private Const Registration As String = "$(document).ready(function() {   ClearData();});"

    Private Shared Function Query(ByVal PtNo As String) As String
        Return "pt_no=" & PtNo & "&Visitno=V1&extslno=E1&DoCode=D1&AdmitDate=10/12/2026%2009:30%20AM&admitstatus=Y"
    End Function

    <Fact>
    Public Sub OpenPage_ForAnOpenAdmission_SetsTheDatesAndRegistersClearData()
        Dim PtNo = AdmittedPatient()
        Dim today = Date.Now.ToString("dd/MM/yyyy")

        Dim html = OpenPage(Query(PtNo))

        Assert.Contains("$('#TxtDate').val('" & today, html)
        Assert.Contains("minDate: '10/12/2026',", html)
        Assert.Contains("maxDate: '" & today & "',", html)
        Assert.Contains("paramData.PtNo = '" & PtNo & "'", html)
        Assert.Contains(Registration, html)
        ' A never-admitted patient sent the same query gets no ClearData, so admitstatus=Y alone
        ' does not cause it.
        Assert.DoesNotContain(Registration, OpenPage(Query(NewPatient())))
    End Sub

    <Fact>
    Public Sub Discharge_WithThePageKeys_IsStoredAndClosesTheAdmission()
        Dim PtNo = AdmittedPatient()

        ' Keys follow the page's own names, such as EacSlno, DocCode and ProgresDate. The date is
        ' sent as 12-hour text.
        Dim answer = PostDischarge("{""paramData"":{""PtNo"":""" & PtNo & """,""EacSlno"":""E1"",""Visitno"":""V1"",""DocCode"":""D1""," &
                                   """Status"":""Y"",""Remarks"":""Recovered"",""ProgresDate"":""15/12/2026 03:40 PM""}}")

        Assert.Equal("{""d"":true}", answer)
        ' 03:40 PM must be stored as 15:40.
        Assert.Equal("V1|E1|D1|Y|Recovered|2026-12-15 15:40", Execute("SELECT visit_no || '|' || extslno || '|' || do_code || '|' || disc_status || '|' ||" &
                                                                      " disc_remarks || '|' || progress_date FROM discharges WHERE pt_no = @p0", PtNo))
        Assert.DoesNotContain(Registration, OpenPage(Query(PtNo)))
    End Sub

    <Fact>
    Public Sub Discharge_LackingAKey_IsLoggedAndAnswersFalse()
        Dim LogFile = Path.Combine(AppData, "ErrorLog.txt")
        ' The log's prior length, or zero when there is no log, so only what this call appends is
        ' read.
        Dim before = If(File.Exists(LogFile), New FileInfo(LogFile).Length, 0)
        Dim PtNo = NewPatient()

        ' With DocCode, Status, Remarks and ProgresDate missing, the method answers false instead
        ' of failing the request.
        Assert.Equal("{""d"":false}", PostDischarge("{""paramData"":{""PtNo"":""" & PtNo & """,""EacSlno"":""E1"",""Visitno"":""V1""}}"))

        Dim logged As String
        Using reader As New StreamReader(LogFile)
            reader.BaseStream.Seek(before, SeekOrigin.Begin)
            logged = reader.ReadToEnd()
        End Using
        Assert.Contains("Method : EmpanelledDischarge", logged)
        Assert.Contains("KeyNotFoundException", logged)
        Assert.Equal(0L, Execute("SELECT COUNT(*) FROM discharges WHERE pt_no = @p0", PtNo))
    End Sub
End Class
