' COM-callable wrapper that opens frmPointtypesEZ300 with iOption and returns the form's result,
' or the error number if creating or showing the form raises an error.
Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices
Imports RPSU

<ProgId("clsPointtypeEZ300_NET.clsPointtypeEZ300")> _
Public Class clsPointtypeEZ300

    Public Function Display(ByRef iOption As Short) As Integer
        On Error GoTo L1
        Dim Dialog As New frmPointtypesEZ300
        Display = Dialog.Display(iOption)
L0:
        On Error Resume Next
        Dialog = Nothing
        Exit Function
L1:
        Display = Err.Number
        Resume L0
        Resume 'started after code restore
    End Function
End Class
