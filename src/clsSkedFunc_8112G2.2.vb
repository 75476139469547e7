' Defines the file-scoped compile constant bSave and an empty class with a COM ProgId.
#Const bSave = True
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices

<ProgId("clsSkedFunc_8112G2_NET.clsSkedFunc_8112G2")> Public Class clsSkedFunc_8112G2

End Class
