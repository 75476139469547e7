' Opens a new frmZoneFuncDesc7400 dialog for one call and passes every argument through by
' reference, so the caller sees the edits, then returns the dialog's result code.
Option Strict Off
Option Explicit On
<System.Runtime.InteropServices.ProgId("clsZoneFuncDesc7400_NET.clsZoneFuncDesc7400")> Public Class clsZoneFuncDesc7400
    Public Function Display(ByRef vName As Object, ByRef vRetVal As Object, ByRef iFunction As Object, ByRef iZoneAlarmVerify As Short, ByRef SecurityLevels As Object) As Integer
        Dim Ret As Integer
        Dim FuncDlg As New frmZoneFuncDesc7400
        Ret = FuncDlg.Display(vName, vRetVal, iFunction, iZoneAlarmVerify, SecurityLevels)

        FuncDlg = Nothing

        Display = Ret
    End Function
End Class
