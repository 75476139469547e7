' Stand-in for DAO (the Jet database engine), handing on to SQLite through Mono.Data.Sqlite:
' a Database is an open SQLite connection, a Recordset the rows of a query on one table, which
' AddNew or Edit, then Update, write back and Delete removes (by SQLite's rowid).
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

        ''' <summary>The rows of a SELECT * on one table, to read and change.</summary>
        Public Function OpenRecordset(ByVal Sql As String, ByVal Table As String) As Recordset
            Return New Recordset(Me, Sql, Table)
        End Function

        Public Sub Close()
            Connection.Close()
        End Sub
    End Class

    Public Class Field
        Public Property Value As Object
    End Class

    Public Class Recordset
        Private ReadOnly Db As Database
        Private ReadOnly Table As String
        Private ReadOnly Rows As New List(Of Dictionary(Of String, Field))
        Private Position As Integer
        Private Editing As Dictionary(Of String, Field)
        Private Adding As Boolean

        Friend Sub New(ByVal db As Database, ByVal sql As String, ByVal table As String)
            Me.Db = db
            Me.Table = table
            ' The rowid comes along so that an edited or deleted row can be found again.
            Dim withRowId = Text.RegularExpressions.Regex.Replace(sql, "^\s*SELECT\s+\*", "SELECT rowid AS [rowid], *",
                                                                  Text.RegularExpressions.RegexOptions.IgnoreCase)
            Using command As New SqliteCommand(withRowId, db.Connection), reader = command.ExecuteReader()
                While reader.Read()
                    Dim row As New Dictionary(Of String, Field)(StringComparer.OrdinalIgnoreCase)
                    For i = 0 To reader.FieldCount - 1
                        row(reader.GetName(i)) = New Field With {.Value = reader.GetValue(i)}
                    Next
                    Rows.Add(row)
                End While
            End Using
        End Sub

        Public ReadOnly Property EOF As Boolean
            Get
                Return Position >= Rows.Count
            End Get
        End Property

        ''' <summary>The current row's field; while adding or editing, the field being written.</summary>
        Public ReadOnly Property Fields(ByVal Name As String) As Field
            Get
                If Editing IsNot Nothing Then
                    If Not Editing.ContainsKey(Name) Then Editing(Name) = New Field
                    Return Editing(Name)
                End If
                If EOF Then Err.Raise(3021, "DAO.Recordset", "No current record.")
                Return Rows(Position)(Name)
            End Get
        End Property

        Public Sub MoveNext()
            Position += 1
        End Sub

        Public Sub AddNew()
            Editing = New Dictionary(Of String, Field)(StringComparer.OrdinalIgnoreCase)
            Adding = True
        End Sub

        Public Sub Edit()
            If EOF Then Err.Raise(3021, "DAO.Recordset", "No current record.")
            Editing = New Dictionary(Of String, Field)(StringComparer.OrdinalIgnoreCase)
            Adding = False
        End Sub

        ''' <summary>Writes the fields set since AddNew or Edit, as new values.</summary>
        Public Sub Update()
            If Editing Is Nothing Then Err.Raise(3020, "DAO.Recordset", "Update without AddNew or Edit.")
            Dim names = Editing.Keys.ToList()
            Dim sql As String
            If Adding Then
                sql = "INSERT INTO [" & Table & "] (" & String.Join(", ", names.Select(Function(n) "[" & n & "]")) &
                      ") VALUES (" & String.Join(", ", names.Select(Function(n, i) "@p" & i)) & ")"
            Else
                sql = "UPDATE [" & Table & "] SET " & String.Join(", ", names.Select(Function(n, i) "[" & n & "] = @p" & i)) &
                      " WHERE rowid = @rowid"
            End If
            Using command As New SqliteCommand(sql, Db.Connection)
                For i = 0 To names.Count - 1
                    command.Parameters.AddWithValue("@p" & i, Editing(names(i)).Value)
                Next
                If Not Adding Then command.Parameters.AddWithValue("@rowid", Rows(Position)("rowid").Value)
                command.ExecuteNonQuery()
            End Using
            Editing = Nothing
        End Sub

        Public Sub Delete()
            If EOF Then Err.Raise(3021, "DAO.Recordset", "No current record.")
            Using command As New SqliteCommand("DELETE FROM [" & Table & "] WHERE rowid = @rowid", Db.Connection)
                command.Parameters.AddWithValue("@rowid", Rows(Position)("rowid").Value)
                command.ExecuteNonQuery()
            End Using
            Rows.RemoveAt(Position)
        End Sub

        Public Sub Close()
            Rows.Clear()
        End Sub
    End Class
End Namespace
