''' <summary>
''' Empty class with no members, registered for COM clients under the ProgID in its attribute.
''' </summary>
<System.Runtime.InteropServices.ProgId("clsWirelessPointID_NET.clsWirelessPointID")> Public Class clsWirelessPointID
End Class
