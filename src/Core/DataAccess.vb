Imports System.Configuration
Imports Mono.Data.Sqlite

Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>
    ''' Opens the EMR database named by the "EMR" connection string in web.config.
    ''' </summary>
    Friend Module DataAccess
        Friend Function OpenConnection() As SqliteConnection
            Dim con As New SqliteConnection(ConfigurationManager.ConnectionStrings("EMR").ConnectionString)
            con.Open()
            Return con
        End Function
    End Module
End Namespace
