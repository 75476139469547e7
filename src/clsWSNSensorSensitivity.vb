' COM-callable wrapper that opens frmTransceiverConfiguration with vOption and res, and returns
' its result or the error number.
Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices
Imports RPSU

<ProgId("clsWSNSensorSensitivity_NET.clsWSNSensorSensitivity")> _
Public Class clsWSNSensorSensitivity

    Public Function Display(ByRef vOption As Short, ByRef res As Object) As Integer
        On Error GoTo L1
        Dim Dialog As frmTransceiverConfiguration
        Dialog = New frmTransceiverConfiguration
        Display = Dialog.Display(vOption, res)
L0:
        On Error Resume Next
        Dialog = Nothing
        Exit Function
' Errors raised while building or showing the form land here and are returned as their number.
L1:
        Display = Err.Number
        Resume L0
        Resume 'started after code restore
    End Function

End Class
