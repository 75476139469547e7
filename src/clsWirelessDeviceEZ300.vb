' COM-callable wrapper that opens frmWirelessDevicetypeEz300 with iOption and the input/output and
' output-mapping values, and returns the form's result or the error number.
Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices
Imports RPSU

<ProgId("clsWirelessDeviceEZ300_NET.clsCircuitStyle")> _
Public Class clsWirelessDeviceEZ300

    Public Function Display(ByRef iOption As Short, ByRef vInputOutput As Object, ByRef vfreeOutputs() As Object, ByRef vMappedOutput As Object) As Integer
        On Error GoTo L1
        Dim Dialog As New frmWirelessDevicetypeEz300
        Display = Dialog.Display(iOption, vInputOutput, vfreeOutputs, vMappedOutput)
L0:
        ' Cleanup ignores errors, so it cannot re-enter the handler at L1.
        On Error Resume Next
        Dialog = Nothing
        Exit Function
L1:
        Display = Err.Number
        Resume L0
        Resume 'started after code restore
    End Function
End Class
