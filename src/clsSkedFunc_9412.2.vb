' Defines the file-scoped compile constant bSave and an empty class with a COM ProgId.
#Const bSave = True
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices

<ProgId("clsSkedFunc_9412_NET.clsSkedFunc_9412")> Public Class clsSkedFunc_9412

End Class
