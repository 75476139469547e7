' COM-callable wrapper that opens frmCustomWirelessIDValidation with the caller's device, point
' and output-mapping values, and returns the form's result or the error number if one is raised.
Option Explicit On

Imports System.Runtime.InteropServices
Imports RPSU

<ProgId("clsCustomWirelessIDValidation_NET.clsCustomWirelessIDValidation")> _
Public Class clsCustomWirelessIDValidation

    Public Function Display(ByRef vDevicetype As Object, ByRef vPointtype As Object, ByRef vInputOutput As Object, ByRef vfreeOutputs() As Object, ByRef vMappedOutput As Object) As Integer
        On Error GoTo L1

        Dim Dialog As New frmCustomWirelessIDValidation

        Display = Dialog.Display(vDevicetype, vPointtype, vInputOutput, vfreeOutputs, vMappedOutput)

L0:
        On Error Resume Next
        Dialog = Nothing
        Exit Function
L1:
        ' Errors from creating or showing the form land here, and their number is returned instead
        ' of being raised.
        Display = Err.Number
        Resume L0
        Resume 'started after code restore
    End Function

End Class

Friend Class clsNeighbour
    Public sUserName As String
    Public vPasscode As Object
    Public cRow As Short
End Class
