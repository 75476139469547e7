' Declares a COM-visible class under a ProgId, with no members.
Option Strict Off
Option Explicit On
<System.Runtime.InteropServices.ProgId("clsOctalRelays7400_NET.clsOctalRelays7400")> Public Class clsOctalRelays7400
End Class
