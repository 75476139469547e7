' Opens a new frmZoneFuncs7400 dialog, passes the arguments through by reference and returns its
' result; any error raised along the way is returned as its error number instead.
Option Strict Off
Option Explicit On
<System.Runtime.InteropServices.ProgId("clsZoneFunctions7400_NET.clsZoneFunctions7400")> Public Class clsZoneFunctions7400

	Public Function Display(ByRef vName As Object, ByRef vType As Object, ByRef vOption As Object, ByRef vTroubleOn As Object, ByRef SecurityLevels As Object) As Integer
		On Error GoTo Err_Renamed
		
        Dim ZoneFuncsDlg As New frmZoneFuncs7400
		
        Display = ZoneFuncsDlg.Display(vName, vType, vOption, vTroubleOn, SecurityLevels)
        
Exit_Renamed: 
        ' Errors during cleanup are ignored so that the error number already stored as the result
        ' is kept.
        On Error Resume Next
        ZoneFuncsDlg = Nothing
        Exit Function
        
Err_Renamed: 
        Display = Err.Number
        Resume Exit_Renamed
    End Function
End Class
