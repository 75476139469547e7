' Declares an empty class whose ProgId attribute gives COM clients its creation name.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices

<ProgId("clsOutputFunctions7400_NET.clsOutputFunctions7400")> Public Class clsOutputFunctions7400

End Class
