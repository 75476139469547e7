' Declares a COM-visible class under a ProgId, with no members.
Option Strict Off
Option Explicit On
<System.Runtime.InteropServices.ProgId("clsOnboardOutputs7400_NET.clsOnboardOutputs7400")> Public Class clsOnboardOutputs7400
End Class
