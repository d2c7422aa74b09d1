Imports System.Web.Script.Serialization
Imports System.Web.Services
Imports System.IO
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.UI
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core

Partial Class EMR_EmpanelledDischarge
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Saves a discharge for an empanelled patient and clears the page when an admission already
    ''' exists. The client calls the shared web method with key/value pairs, which it copies into a
    ''' discharge object and passes to the business layer. It returns True only when that save
    ''' completes and False when any step throws, logging the error. On page load, the admission
    ''' check uses the doctor, patient and visit values from the request, and the result "ExistAdmn"
    ''' triggers a client-side ClearData call once the document is ready.
    ''' </summary>
    <WebMethod()> _
    Public Shared Function EmpanelledDischarge(ByVal paramData As Dictionary(Of String, String)) As Boolean

        Dim objBaseClass As New OutPatientBLL
        Dim bl As Boolean
        Dim objGenFun As New GenFunction
        Dim objDischargeDto As New EmpanelledDischargeDto()
        Try
            ' If any expected key is absent from paramData, the indexer throws, so the method logs
            ' the error and returns False.
            objDischargeDto.PT_NO = paramData("PtNo")
            objDischargeDto.VisitNo = paramData("Visitno")
            objDischargeDto.EXTSLNO = paramData("EacSlno")
            objDischargeDto.DO_CODE = paramData("DocCode")
            objDischargeDto.Disc_Status = paramData("Status")
            objDischargeDto.Disc_Remarks = paramData("Remarks")
            objGenFun.ConvertToDate(paramData("ProgresDate"), objDischargeDto.PROGRESSDATE, "dd/MM/yyyy hh:mm tt")

            objBaseClass.EmpanelledPatientDischarge(objDischargeDto)
            ' bl is set only after the save returns without an exception, so it stays False on any
            ' earlier failure.
            bl = True

        Catch ex As Exception
            objGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
        Return bl
    End Function

    Protected Sub EMR_EmpanelledDischarge_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim baseClassAccount As New PatientBLL
        Dim ExistAdmn As String

        Try
            ExistAdmn = baseClassAccount.PatientCheckAdmition(Request("DoCode"), Request("PT_No"), Request("VisitNo"))
            If ExistAdmn = "ExistAdmn" Then
                RunScript("ClearData();", True)
            End If
        Catch ex As Exception
            Dim objGenFun As New GenFunction
            objGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then
            ' Wrapping the call in jQuery's ready handler delays it until the page's elements
            ' exist.
            Script = "$(document).ready(function() {   " + Script + "});"
        End If
        ' The key joins a second-resolution timestamp with a random number, which keeps two blocks
        ' registered in the same second from sharing a key. The final True makes ScriptManager add
        ' the script tags.
        ScriptManager.RegisterClientScriptBlock(Page, Me.GetType(), System.DateTime.Now.ToString("yyyyMMddHHmmss") & CStr(Rnd(1500)), Script, True)
    End Sub

End Class
