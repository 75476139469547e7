Option Strict Off
Option Explicit On

Imports NET_RpsTLB

''' <summary>
''' The ProgId is the COM name late-bound callers use, so renaming it breaks them.
''' </summary>
<System.Runtime.InteropServices.ProgId("clsRelayParam_2012_NET.clsRelayParam_2012")> Public Class clsRelayParam_2012
End Class
