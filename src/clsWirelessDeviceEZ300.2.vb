''' <summary>
''' Empty class with no members, registered for COM clients under the ProgID in its attribute.
''' </summary>
<System.Runtime.InteropServices.ProgId("clsWirelessDeviceEZ300_NET.clsCircuitStyle")> Public Class clsWirelessDeviceEZ300
End Class
