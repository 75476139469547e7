' Stand-in for DAO (the Jet database engine), handing on to SQLite through Mono.Data.Sqlite:
' a Database is an open SQLite connection.
Imports Mono.Data.Sqlite

Namespace DAO
    Public Class DBEngine
        ''' <summary>Opens an existing database file; a missing one is Jet's error 3024.</summary>
        Public Function OpenDatabase(ByVal Name As String, Optional ByVal Exclusive As Object = False,
                                     Optional ByVal [ReadOnly] As Object = False, Optional ByVal Connect As Object = "") As Database
            If Not IO.File.Exists(Name) Then Err.Raise(3024, "DAO.DBEngine", "Could not find file '" & Name & "'.")
            Return New Database(Name, CBool([ReadOnly]))
        End Function
    End Class

    Public Class Database
        Friend ReadOnly Connection As SqliteConnection

        Friend Sub New(ByVal path As String, ByVal readOnlyMode As Boolean)
            Connection = New SqliteConnection("Data Source=" & path & If(readOnlyMode, ";Read Only=True", ""))
            Connection.Open()
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return Connection.DataSource
            End Get
        End Property

        Public Sub Close()
            Connection.Close()
        End Sub
    End Class
End Namespace
