' Declares an empty class whose ProgId attribute gives COM clients its creation name.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices

<ProgId("clsOutputFunctions_6412_NET.clsOutputFunctions_6412")> Public Class clsOutputFunctions_6412

End Class
