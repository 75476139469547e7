' Declares an empty class with a COM ProgId and no members.
Option Strict Off
Option Explicit On

<System.Runtime.InteropServices.ProgId("clsPhoneOptions_6412_NET.clsPhoneOptions_6412")> Public Class clsPhoneOptions_6412

End Class
