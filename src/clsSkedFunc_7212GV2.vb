' Exposed to COM under a ProgId, Display creates a new frmSkedFuncs9000, passes the three ByRef
' values and ePanelType.pnl7212GV2 to its Display, and returns that call's result.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
<System.Runtime.InteropServices.ProgId("clsSkedFunc_7212GV2_NET.clsSkedFunc_7212GV2")> Public Class clsSkedFunc_7212GV2

    Function Display(ByRef Byte1 As Object, ByRef Byte2 As Object, ByRef Byte3 As Object) As Integer
        On Error GoTo DisplayErr
        Dim frmFuncs As frmSkedFuncs9000

        frmFuncs = New frmSkedFuncs9000
        Display = frmFuncs.Display(Byte1, Byte2, Byte3, ePanelType.pnl7212GV2)

' Both success and error paths reach this label, so the frmFuncs reference is released in either
' case.
CleanUp:
        On Error Resume Next
        frmFuncs = Nothing

        Exit Function

DisplayErr:
        Display = Err.Number
        Resume CleanUp
        Resume

    End Function

End Class
