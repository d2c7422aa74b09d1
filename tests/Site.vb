Imports System.Net
Imports Mono.Data.Sqlite

''' <summary>
''' The running site (./site test starts it) and its database in src/App_Data, which the tests in this process share.
''' </summary>
Module Site
    Public ReadOnly Url As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080")
    Public ReadOnly AppData As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../src/App_Data"))

    Sub New()
        AppDomain.CurrentDomain.SetData("DataDirectory", AppData)
    End Sub

    ''' <summary>A patient number no other test or run has used.</summary>
    Function NewPatient() As String
        Return "T" & Guid.NewGuid().ToString("N").Substring(0, 10)
    End Function

    ''' <summary>A new patient, admitted for visit V1 under doctor D1.</summary>
    Function AdmittedPatient() As String
        Dim PtNo = NewPatient()
        Execute("INSERT INTO admissions (pt_no, visit_no, do_code) VALUES (@p0, 'V1', 'D1')", PtNo)
        Return PtNo
    End Function

    Function Execute(ByVal Sql As String, ParamArray Values() As Object) As Object
        Using con As New SqliteConnection("Data Source=" & Path.Combine(AppData, "emr.db")), cmd = con.CreateCommand()
            con.Open()
            cmd.CommandText = Sql
            For i = 0 To Values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, Values(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Function OpenPage(ByVal Query As String) As String
        Using client As New WebClient()
            Return client.DownloadString(Url & "/EMR/EmpanelledDischarge.aspx?" & Query)
        End Using
    End Function

    Function PostDischarge(ByVal Json As String) As String
        Using client As New WebClient()
            client.Headers(HttpRequestHeader.ContentType) = "application/json; charset=utf-8"
            Return client.UploadString(Url & "/EMR/EmpanelledDischarge.aspx/EmpanelledDischarge", Json)
        End Using
    End Function
End Module
