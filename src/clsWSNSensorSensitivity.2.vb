''' <summary>
''' Empty class with no members, registered for COM clients under the ProgID in its attribute.
''' </summary>
<System.Runtime.InteropServices.ProgId("clsWSNSensorSensitivity_NET.clsWSNSensorSensitivity")> Public Class clsWSNSensorSensitivity
End Class
