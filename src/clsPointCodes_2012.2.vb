' Empty class registered for COM under its ProgId, with no members of its own.
Option Strict Off
Option Explicit On

Imports NET_RpsTLB

<System.Runtime.InteropServices.ProgId("clsPointCodes_2012_NET.clsPointCodes_2012")> Public Class clsPointCodes_2012
End Class
