' Declares an empty class registered for COM under an explicit ProgId.
Imports System.Runtime.InteropServices


<ProgId("clsWSNDeviceTypeOutput_NET.clsWSNDeviceTypeOutput")> Public Class clsWSNDeviceTypeOutput

End Class
