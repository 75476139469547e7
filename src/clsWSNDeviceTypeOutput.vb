' Creates a frmWSNDeviceTypeOutput form, passes the five ByRef arguments to its Display and
' returns that result, or the raised error number instead.
Option Explicit On

Imports System.Runtime.InteropServices


<ProgId("clsWSNDeviceTypeOutput_NET.clsWSNDeviceTypeOutput")> Public Class clsWSNDeviceTypeOutput

    Public Function Display(ByRef vDeviceType As Object, ByRef vMappedOutput As Object, ByRef vOption As Object, ByRef vFreeInputs() As Object, ByRef SecurityLevels As Object) As Integer
        On Error GoTo L1

        Dim f As New frmWSNDeviceTypeOutput
        Display = f.Display(vDeviceType, vMappedOutput, vOption, vFreeInputs, SecurityLevels)

L0:
        ' Errors are ignored during cleanup so releasing the form cannot loop back into L1.
        On Error Resume Next
        f = Nothing

        Exit Function
L1:
        Display = Err.Number
        Resume L0
        Resume
    End Function

End Class
