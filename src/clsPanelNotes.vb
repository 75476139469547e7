''' <summary>
''' Empty class carrying a ProgId for COM registration; it declares no members.
''' </summary>
<System.Runtime.InteropServices.ProgId("clsPanelNotes_NET.clsPanelNotes")> Public Class clsPanelNotes
	
    End Class
