' Stand-in for the host's dbObj.clsDList (its "dynamic list" of databases): DgetDLIST reads which
' database holds a table from the list file at LocalDListPath (else NetWorkDListPath), one table a
' line as "Table=DBTYPE|DBDRV|DBDIR|DBNAME"; DOPEN opens that database through the DAO stand-in,
' and the ...DsWise calls open and change its rows, returning 0 or the error number.
Namespace dbObj
    Public Class clsDList
        Public NetWorkDListPath As String = ""
        Public LocalDListPath As String = ""
        Public TimeOutInterval As Integer
        Public MaxTimeOut As Integer
        Public BackupMode As Integer
        Public UserID As String = ""
        Public WorkstationName As String = ""
        Public WarningLevel As Integer
        Public Password As String = ""
        Public UserName As String = ""
        Public DBTYPE As String = ""
        Public DBDRV As String = ""
        Public DBDIR As String = ""
        Public DBNAME As String = ""

        ''' <summary>Jet's "could not find" error number, returned for a missing list or table.</summary>
        Private Const ERR_NOT_FOUND As Integer = 3011

        ''' <summary>Looks the table up and fills DBTYPE, DBDRV, DBDIR and DBNAME; 0 when found.</summary>
        Public Function DgetDLIST(ByVal TableName As String, ByVal Options As Integer) As Integer
            Dim listPath = If(IO.File.Exists(LocalDListPath), LocalDListPath, NetWorkDListPath)
            If Not IO.File.Exists(listPath) Then Return ERR_NOT_FOUND
            For Each line In IO.File.ReadAllLines(listPath)
                Dim eq = line.IndexOf("="c)
                If eq > 0 AndAlso String.Equals(line.Substring(0, eq).Trim(), TableName, StringComparison.OrdinalIgnoreCase) Then
                    Dim parts = line.Substring(eq + 1).Split("|"c)
                    If parts.Length <> 4 Then Return ERR_NOT_FOUND
                    DBTYPE = parts(0) : DBDRV = parts(1) : DBDIR = parts(2) : DBNAME = parts(3)
                    Return 0
                End If
            Next
            Return ERR_NOT_FOUND
        End Function

        ''' <summary>Opens the database that holds TableName into dbTemp; 0 on success, else the error
        ''' number. The drive letter is a Windows notion: the file is DBDIR and DBNAME.</summary>
        Public Function DOPEN(ByVal TableName As String, ByVal Options As Integer, ByRef dbTemp As Object) As Integer
            On Error GoTo Failed
            Dim code = DgetDLIST(TableName, Options)
            If code <> 0 Then Return code
            dbTemp = New DAO.DBEngine().OpenDatabase(DBDIR & DBNAME)
            Return 0
Failed:
            Return Err.Number
        End Function

        ''' <summary>Opens the rows that Sql selects from Table into Rs.</summary>
        Public Function CreateDynaWise(ByVal Db As Object, ByRef Rs As Object, ByVal Sql As String, ByVal Retries As Short,
                                       ByVal Table As String, ByVal Options As Short) As Integer
            On Error GoTo Failed
            Rs = CType(Db, DAO.Database).OpenRecordset(Sql, Table)
            Return 0
Failed:
            Return Err.Number
        End Function

        Public Function AddNewDsWise(ByVal Rs As Object, ByVal Retries As Short, ByVal Text As String) As Integer
            Return Run(Sub() Rs.AddNew())
        End Function

        Public Function EditDsWise(ByVal Rs As Object, ByVal Retries As Short, ByVal Text As String) As Integer
            Return Run(Sub() Rs.Edit())
        End Function

        Public Function UpdateDsWise(ByVal Rs As Object, ByVal Retries As Short, ByVal Text As String) As Integer
            Return Run(Sub() Rs.Update())
        End Function

        Public Function DeleteDsWise(ByVal Rs As Object, ByVal Retries As Short, ByVal Text As String) As Integer
            Return Run(Sub() Rs.Delete())
        End Function

        Private Shared Function Run(ByVal action As Action) As Integer
            On Error GoTo Failed
            action()
            Return 0
Failed:
            Return Err.Number
        End Function
    End Class
End Namespace
