' COM-callable wrapper that opens frmWirelessIDPointtypeEZ300 with the point type and wireless ID,
' and returns its result or the error number.
Imports System.Runtime.InteropServices

<ProgId("clsWirlessIDPointtypeEZ300_NET.clsWirlessIDPointtypeEZ300")> _
Public Class clsWirlessIDPointtypeEZ300

        Public Function Display(ByRef vPointtype As Short, ByRef lWirelessID As Long) As Integer
            On Error GoTo L1
            Dim Dialog As New frmWirelessIDPointtypeEZ300
            Display = Dialog.Display(vPointtype, lWirelessID)
L0:
            On Error Resume Next
            Dialog = Nothing
            Exit Function
' Any error from the form ends here, and its number is returned.
L1:
            Display = Err.Number
            Resume L0
            Resume 'started after code restore
        End Function
End Class
