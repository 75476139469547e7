' Does the host program's part, and no more: writes the settings its installation holds,
' builds SecurityLevels, creates the class named on the command line with CreateObject,
' calls Display late-bound and prints what came back.
'
'   Host.exe ProgId [argument ...]
'     12                 a whole number
'     true, false        a Boolean
'     text  or  "12"     text (quotes keep digits as text)
'     [1,2,abc]          a list, for an array argument
'     sec:AuthorityLevel=5/5,Function=3/7
'                        the SecurityLevels collection: key=view level/edit level
Imports Microsoft.Win32

Public Module Host
    ''' <summary>One of the host's security entries.</summary>
    Public Class SecurityEntry
        Implements NET_RpsTLB.ISecurity
        Public Property ViewLevel As Integer Implements NET_RpsTLB.ISecurity.ViewLevel
        Public Property EditLevel As Integer Implements NET_RpsTLB.ISecurity.EditLevel
        Public Property PropertyName As String Implements NET_RpsTLB.ISecurity.PropertyName
    End Class

    Function Main(ByVal args() As String) As Integer
        If args.Length = 0 Then
            Console.Error.WriteLine("usage: Host ProgId [argument ...]")
            Return 2
        End If
        WriteInstallationSettings()
        Dim values(args.Length - 2) As Object
        For i = 1 To args.Length - 1
            values(i - 1) = Parse(args(i))
        Next
        Dim dialog As Object = CreateObject(args(0))
        Dim result = CompilerServices.NewLateBinding.LateCall(dialog, Nothing, "Display", values, Nothing, Nothing,
                                             Enumerable.Repeat(True, values.Length).ToArray(), False)
        Console.WriteLine("return: " & Show(result))
        For i = 0 To values.Length - 1
            Console.WriteLine("arg" & (i + 1) & ": " & Show(values(i)))
        Next
        Return 0
    End Function

    ''' <summary>What the host's installation holds: the registry values that modRegistry reads, and
    ''' the panel-notes database (HostData beside this program, made from PanelNotes.sql) with the
    ''' list file that tells where it is.</summary>
    Sub WriteInstallationSettings()
        Dim data = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "HostData")
        Dim dList = IO.Path.Combine(data, "dlist.txt")
        IO.Directory.CreateDirectory(data)
        Using connection As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & IO.Path.Combine(data, "notes.db"))
            connection.Open()
            Dim schema = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PanelNotes.sql"))
            Using command As New Mono.Data.Sqlite.SqliteCommand(schema, connection)
                command.ExecuteNonQuery()
            End Using
        End Using
        IO.File.WriteAllText(dList, "PanelNotes=ACCESS|C|" & data & "/|notes.db" & vbLf)
        Using setup = Registry.LocalMachine.CreateSubKey("Software\Ixdalin\RPS\Setup")
            If setup.GetValue("WarningLevel") Is Nothing Then setup.SetValue("WarningLevel", "0")
            setup.SetValue("DListLocal", dList)
            If setup.GetValue("DListNetwork") Is Nothing Then setup.SetValue("DListNetwork", "")
        End Using
    End Sub

    Function Parse(ByVal text As String) As Object
        Dim number As Integer
        If text.StartsWith("sec:") Then
            Dim levels As New Collection
            For Each entry In text.Substring(4).Split(","c)
                Dim parts = entry.Split("="c, "/"c)
                levels.Add(New SecurityEntry With {.ViewLevel = CInt(parts(1)), .EditLevel = CInt(parts(2)), .PropertyName = parts(0)}, parts(0))
            Next
            Return levels
        ElseIf text.StartsWith("[") AndAlso text.EndsWith("]") Then
            Dim inner = text.Substring(1, text.Length - 2)
            If inner = "" Then Return New Object() {}
            Return inner.Split(","c).Select(Function(item) Parse(item)).ToArray()
        ElseIf Integer.TryParse(text, number) Then
            Return number
        ElseIf text = "true" OrElse text = "false" Then
            Return text = "true"
        ElseIf text.Length >= 2 AndAlso text.StartsWith("""") AndAlso text.EndsWith("""") Then
            Return text.Substring(1, text.Length - 2)
        End If
        Return text
    End Function

    Function Show(ByVal value As Object) As String
        If value Is Nothing Then Return "(nothing)"
        If TypeOf value Is String Then Return """" & CStr(value) & """"
        If TypeOf value Is Array Then
            Return "[" & String.Join(",", CType(value, Array).Cast(Of Object)().Select(Function(item) Show(item))) & "]"
        End If
        If TypeOf value Is Collection Then
            Return "(" & CType(value, Collection).Count & " security entries)"
        End If
        Return CStr(value)
    End Function
End Module
