' Defines the file-scoped compile constant bSave and an empty class with a COM ProgId.
#Const bSave = True
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices

<ProgId("clsSkedFunc_8112A_NET.clsSkedFunc_8112A")> Public Class clsSkedFunc_8112A

End Class
