''' <summary>
''' Empty class with no members, registered for COM clients under the ProgID in its attribute.
''' </summary>
<System.Runtime.InteropServices.ProgId("clsWirlessIDPointtypeEZ300_NET.clsWirlessIDPointtypeEZ300")> Public Class clsWirlessIDPointtypeEZ300
End Class
