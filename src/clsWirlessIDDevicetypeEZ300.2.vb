''' <summary>
''' Empty class with no members, registered for COM clients under the ProgID in its attribute.
''' </summary>
<System.Runtime.InteropServices.ProgId("clsWirlessIDDevicetypeEZ300_NET.clsWirlessIDPointtypeEZ300")> Public Class clsWirlessIDDevicetypeEZ300
End Class
