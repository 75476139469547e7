''' <summary>
''' Empty class with no members, registered for COM clients under the ProgID in its attribute.
''' </summary>
<System.Runtime.InteropServices.ProgId("clsReportroutingez_NET.clsReportroutingez")> Public Class clsReportroutingez
End Class
