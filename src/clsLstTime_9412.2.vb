' Declares a COM-visible class under a ProgId, with no members.
Option Strict Off
Option Explicit On
<System.Runtime.InteropServices.ProgId("clsLstTime_9412_NET.clsLstTime_9412")> Public Class clsLstTime_9412
End Class
