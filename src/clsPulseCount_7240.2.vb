' Empty class registered for COM under its ProgId, with no members of its own.
Option Strict Off
Option Explicit On

Imports NET_RpsTLB

<System.Runtime.InteropServices.ProgId("clsPulseCount_7240_NET.clsPulseCount_7240")> Public Class clsPulseCount_7240
End Class
