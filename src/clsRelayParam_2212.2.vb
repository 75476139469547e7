Option Strict Off
Option Explicit On

Imports NET_RpsTLB

''' <summary>
''' The ProgId is the COM name late-bound callers use, so renaming it breaks them.
''' </summary>
<System.Runtime.InteropServices.ProgId("clsRelayParam_2212_NET.clsRelayParam_2212")> Public Class clsRelayParam_2212
End Class
