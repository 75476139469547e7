' Stand-in for NET_MultiString.clsMultiString, the host's translated string table:
' GetMultiStringBASE(Index) looks Index up in strings.txt beside this assembly
' (lines "Index<TAB>Text"). The table holds only the texts that DordeVex's code gives; an index
' that it lacks comes back as "[Index]", so that a reader sees which text is missing.
Namespace NET_MultiString
    Public Class clsMultiString
        Private Shared Table As Dictionary(Of Integer, String)

        Public Sub New()
            If Table IsNot Nothing Then Exit Sub
            ' CodeBase, not Location: a test runner may shadow-copy the assembly without the table.
            Dim folder = IO.Path.GetDirectoryName(New Uri(GetType(clsMultiString).Assembly.CodeBase).LocalPath)
            Dim path = IO.Path.Combine(folder, "strings.txt")
            Dim loaded As New Dictionary(Of Integer, String)
            For Each line In IO.File.ReadAllLines(path)
                Dim tab = line.IndexOf(ControlChars.Tab)
                If tab > 0 Then loaded(CInt(line.Substring(0, tab))) = line.Substring(tab + 1)
            Next
            Table = loaded
        End Sub

        Public Function GetMultiStringBASE(ByVal Index As Integer) As String
            Dim text As String = Nothing
            If Table.TryGetValue(Index, text) Then Return text
            Return "[" & Index & "]"
        End Function
    End Class
End Namespace
