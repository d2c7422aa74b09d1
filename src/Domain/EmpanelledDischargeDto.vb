Namespace Cylaza.Mediware.CAS.Domain
    Public Class EmpanelledDischargeDto
        Public Property PT_NO As String
        Public Property VisitNo As String
        Public Property EXTSLNO As String
        Public Property DO_CODE As String
        Public Property Disc_Status As String
        Public Property Disc_Remarks As String
        ''' <summary>
        ''' Held as a Date. OutPatientBLL writes it as yyyy-MM-dd HH:mm text, so seconds are lost.
        ''' </summary>
        Public Property PROGRESSDATE As Date
    End Class
End Namespace
