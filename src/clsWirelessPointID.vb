' COM-callable wrapper that opens frmWirelessPointID with two options, a type and the security
' levels, and returns its result or the error number.
Option Explicit On

Imports RPSU
Imports System.Runtime.InteropServices

<ProgId("clsWirelessPointID_NET.clsWirelessPointID")> _
Public Class clsWirelessPointID

    Public Function Display(ByRef iOption1 As Short, ByRef iOption2 As Short, ByRef vType As Object, _
    ByRef SecurityLevels As Object) As Integer
        On Error GoTo L1

        Dim Dialog As frmWirelessPointID

        Dialog = New frmWirelessPointID
        Display = Dialog.Display(iOption1, iOption2, vType, SecurityLevels)

L0:
        On Error Resume Next
        Dialog = Nothing
        Exit Function
L1:
        ' The error number replaces the form's result, then Resume L0 clears the error and runs
        ' the cleanup.
        Display = Err.Number
        Resume L0
        Resume 'started after code restore
    End Function

End Class
