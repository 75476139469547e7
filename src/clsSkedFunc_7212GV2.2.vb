' Defines the file-scoped compile constant bSave and an empty class with a COM ProgId.
#Const bSave = True
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices

<ProgId("clsSkedFunc_7212GV2_NET.clsSkedFunc_7212GV2")> Public Class clsSkedFunc_7212GV2

End Class
