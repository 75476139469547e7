' Empty class registered for COM under its ProgId, with no members of its own.
Option Strict Off
Option Explicit On

Imports NET_RpsTLB

<System.Runtime.InteropServices.ProgId("clsPointCodes_2212_NET.clsPointCodes_2212")> Public Class clsPointCodes_2212
End Class
