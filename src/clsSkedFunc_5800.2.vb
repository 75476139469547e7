' Defines the file-scoped compile constant bSave and an empty class with a COM ProgId.
#Const bSave = True
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices

<ProgId("clsSkedFunc_5800_NET.clsSkedFunc_5800")> Public Class clsSkedFunc_5800

End Class
