' COM-callable wrapper that opens frmReportroutingez with vOption and the security levels, and
' returns the form's result or, on failure, the error number.
Option Explicit On
Option Strict On
Imports System.Runtime.InteropServices
Imports RPSU

<ProgId("clsReportroutingez_NET.clsReportroutingez")> _
Public Class clsReportroutingez

    Public Function Display(ByRef vOption As Object, ByRef SecurityLevels As Object) As Integer
        On Error GoTo L1
        Dim Dialog As frmReportroutingez
        Dialog = New frmReportroutingez
        Display = Dialog.Display(vOption, SecurityLevels)
L0:
        On Error Resume Next
        ' Only this reference is released, and the form itself is not closed here.
        Dialog = Nothing
        Exit Function
L1:
        Display = Err.Number
        Resume L0
        Resume 'started after code restore
    End Function


End Class
