' Empty class registered for COM under its ProgId, with no members of its own.
Option Strict Off
Option Explicit On

Imports NET_RpsTLB
Imports Microsoft.VisualBasic.Compatibility

<System.Runtime.InteropServices.ProgId("clsPulseCount_6412_NET.clsPulseCount_6412")> Public Class clsPulseCount_6412
End Class
