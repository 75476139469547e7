' Stand-in for the host's ErrorObject.clsErrorObject: collects one error (Add, AddlText, Clear),
' appends it to AppErrorFile (LogError) and shows it (MsgBox_Renamed).
Namespace ErrorObject
    Public Class clsErrorObject
        Public AppName As String = ""
        Public AppVersion As String = ""
        Public WarningLevel As Short
        Public AppErrorFile As String = ""
        Public AddlText As String = ""
        Public Number As Integer
        Public ErrDate As Object
        Public ErrTime As Object
        Public ModuleName As String = ""
        Public ProcName As String = ""

        ''' <summary>Callers fill the number, date, time, module, procedure and warning level;
        ''' the other positions are left empty by every caller.</summary>
        Public Sub Add(ByVal ErrNumber As Integer, Optional ByVal Arg2 As Object = Nothing,
                       Optional ByVal Arg3 As Object = Nothing, Optional ByVal Arg4 As Object = Nothing,
                       Optional ByVal ErrDate As Object = Nothing, Optional ByVal ErrTime As Object = Nothing,
                       Optional ByVal Arg7 As Object = Nothing, Optional ByVal ModuleName As String = "",
                       Optional ByVal ProcName As String = "", Optional ByVal Arg10 As Object = Nothing,
                       Optional ByVal Arg11 As Object = Nothing, Optional ByVal Arg12 As Object = Nothing,
                       Optional ByVal Arg13 As Object = Nothing, Optional ByVal WarningLevel As Short = 0)
            Number = ErrNumber
            Me.ErrDate = ErrDate
            Me.ErrTime = ErrTime
            Me.ModuleName = ModuleName
            Me.ProcName = ProcName
            Me.WarningLevel = WarningLevel
        End Sub

        Public Sub Clear()
            Number = 0
            AddlText = ""
            ModuleName = ""
            ProcName = ""
        End Sub

        Private Function Describe() As String
            Return String.Format("{0} {1} {2} {3}: error {4} in {5}.{6}: {7}", AppName, AppVersion, ErrDate, ErrTime,
                                 Number, ModuleName, ProcName, AddlText)
        End Function

        Public Sub LogError()
            If AppErrorFile = "" Then Exit Sub
            IO.File.AppendAllText(AppErrorFile, Describe() & Environment.NewLine)
        End Sub

        Public Sub MsgBox_Renamed()
            MessageBox.Show(Describe(), AppName)
        End Sub
    End Class
End Namespace
