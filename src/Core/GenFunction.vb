Imports System.Globalization
Imports System.IO

Namespace Cylaza.Mediware.CAS.Core
    Public Class GenFunction
        ''' <summary>
        ''' Parses strDate in exactly strFormat; malformed text throws a FormatException.
        ''' </summary>
        Public Sub ConvertToDate(ByVal strDate As String, ByRef dtDate As Date, ByVal strFormat As String)
            dtDate = Date.ParseExact(strDate, strFormat, CultureInfo.InvariantCulture)
        End Sub

        ''' <summary>
        ''' Appends the time, the message, the exception and any further details to App_Data/ErrorLog.txt.
        ''' </summary>
        Public Sub AddToLogFile(ByVal strMessage As String, ByVal ex As Exception, ByVal strDetail1 As String, ByVal strDetail2 As String)
            Dim strFolder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "App_Data")
            Directory.CreateDirectory(strFolder)
            File.AppendAllText(Path.Combine(strFolder, "ErrorLog.txt"), Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & strMessage & " " & strDetail1 & " " & strDetail2 & vbNewLine & ex.ToString() & vbNewLine)
        End Sub
    End Class
End Namespace
