Option Strict Off
Option Explicit On

Imports NET_RpsTLB

''' <summary>
''' The ProgId is the COM name late-bound callers use, so renaming it breaks them.
''' </summary>
<System.Runtime.InteropServices.ProgId("clsRelayParam_2112_NET.clsRelayParam_2112")> Public Class clsRelayParam_2112
End Class
