Imports Cylaza.Mediware.CAS.Core

Public Class RuleTests
    <Fact>
    Public Sub PatientCheckAdmition_AnswersExistAdmnOnlyForAnUndischargedAdmissionUnderThatDoctor()
        Dim objBLL As New PatientBLL
        ' Both are admitted for V1 under D1; only Discharged then gets a discharge row.
        Dim Open = AdmittedPatient(), Discharged = AdmittedPatient()
        ' The row has no do_code, yet it still closes the admission, because the check matches
        ' discharges on pt_no and visit_no only.
        Execute("INSERT INTO discharges (pt_no, visit_no, disc_status) VALUES (@p0, 'V1', 'Y')", Discharged)

        Assert.Equal("ExistAdmn", objBLL.PatientCheckAdmition("D1", Open, "V1"))
        ' Another doctor, another visit, a discharged visit and an unknown patient each fail to
        ' give ExistAdmn.
        Assert.NotEqual("ExistAdmn", objBLL.PatientCheckAdmition("D2", Open, "V1"))
        Assert.NotEqual("ExistAdmn", objBLL.PatientCheckAdmition("D1", Open, "V2"))
        Assert.NotEqual("ExistAdmn", objBLL.PatientCheckAdmition("D1", Discharged, "V1"))
        Assert.NotEqual("ExistAdmn", objBLL.PatientCheckAdmition("D1", NewPatient(), "V1"))
    End Sub

    <Fact>
    Public Sub ConvertToDate_ParsesExactlyThatFormat()
        Dim objGenFun As New GenFunction
        Dim dtDate As Date

        objGenFun.ConvertToDate("15/12/2026 03:40 PM", dtDate, "dd/MM/yyyy hh:mm tt")
        Assert.Equal(New Date(2026, 12, 15, 15, 40, 0), dtDate)

        ' ParseExact rejects both the ISO form and a date without its time part.
        Assert.Throws(Of FormatException)(Sub() objGenFun.ConvertToDate("2026-12-15 15:40", dtDate, "dd/MM/yyyy hh:mm tt"))
        Assert.Throws(Of FormatException)(Sub() objGenFun.ConvertToDate("15/12/2026", dtDate, "dd/MM/yyyy hh:mm tt"))
    End Sub
End Class
