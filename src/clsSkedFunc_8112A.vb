' Exposed to COM under a ProgId, Display creates a new frmSkedFuncs8112 and returns the result of
' its Display, called with ePanelType.pnl8112A.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
<System.Runtime.InteropServices.ProgId("clsSkedFunc_8112A_NET.clsSkedFunc_8112A")> Public Class clsSkedFunc_8112A

    Function Display(ByRef SkedNo As Object, ByRef SkedType As Object, ByRef SkedTime As Object, ByRef TimeEdit As Object, ByRef SkedData As Object, ByRef SkedFunc As Object, ByRef SecurityLevels As Object) As Integer
        On Error GoTo DisplayErr
        Dim frmFuncs As frmSkedFuncs8112

        frmFuncs = New frmSkedFuncs8112
        ' All seven arguments are passed ByRef in their received order, so any change
        ' frmFuncs.Display makes to them reaches the caller.
        Display = frmFuncs.Display(SkedNo, SkedType, SkedTime, TimeEdit, SkedData, SkedFunc, SecurityLevels, ePanelType.pnl8112A)

CleanUp:
        On Error Resume Next
        frmFuncs = Nothing

        Exit Function

DisplayErr:
        ' An error while creating or calling frmFuncs makes the return value the error number.
        Display = Err.Number
        Resume CleanUp
        Resume

    End Function

End Class
