' Defines the file-scoped compile constant bSave and an empty class with a COM ProgId.
#Const bSave = True
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices

<ProgId("clsSkedFunc_7212B1_NET.clsSkedFunc_7212B1")> Public Class clsSkedFunc_7212B1

End Class
