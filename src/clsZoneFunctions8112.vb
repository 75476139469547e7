' Opens a new frmZoneFuncs8112 dialog with the zone number and code passed by reference and
' returns its result, or the error number if the call raises an error.
Option Strict Off
Option Explicit On
<System.Runtime.InteropServices.ProgId("clsZoneFunctions8112_NET.clsZoneFunctions8112")> Public Class clsZoneFunctions8112
    Function Display(ByRef ZoneNum As Object, ByRef ZoneCode As Object) As Integer
        On Error GoTo Err_Renamed
        Dim ZoneFuncDlg As New frmZoneFuncs8112
        Display = ZoneFuncDlg.Display(ZoneNum, ZoneCode)

Exit_Renamed: 
        On Error Resume Next
        ZoneFuncDlg = Nothing
        Exit Function

Err_Renamed: 
        Display = Err.Number
        Resume Exit_Renamed
    End Function
End Class
