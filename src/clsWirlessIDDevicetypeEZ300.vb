' COM-callable wrapper that opens frmWirelessIDDevicetypeEZ300 with the device type, wireless ID
' and output-mapping values, and returns its result or the error number.
Imports System.Runtime.InteropServices

<ProgId("clsWirlessIDDevicetypeEZ300_NET.clsWirlessIDPointtypeEZ300")> _
Public Class clsWirlessIDDevicetypeEZ300

        ''' <summary>
        ''' lWirelessID is a Long, which is a 64-bit integer in VB.NET.
        ''' </summary>
        Public Function Display(ByRef vDevicetype As Short, ByRef lWirelessID As Long, ByRef vInputOutput As Object, ByRef vfreeOutputs() As Object, ByRef vMappedOutput As Object) As Integer
            On Error GoTo L1
            Dim Dialog As New frmWirelessIDDevicetypeEZ300
            Display = Dialog.Display(vDevicetype, lWirelessID, vInputOutput, vfreeOutputs, vMappedOutput)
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
