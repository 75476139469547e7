' Opens a new frmRelayParams2000 for the 2212 panel type, passes the caller's ByRef arguments
' through, and returns that dialog's result, or the error number if the call fails.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
<System.Runtime.InteropServices.ProgId("clsRelayParam_2212_NET.clsRelayParam_2212")> Public Class clsRelayParam_2212

	Public Function Display(ByRef RelayNo As Object, ByRef FunctionNo As Object, ByRef FunctionCode As Object, ByRef ParameterCode As Object, ByRef SecurityLevels As Object) As Integer
		On Error GoTo PROC_ERR
		
		Dim dlg As frmRelayParams2000
		dlg = New frmRelayParams2000
		
		Display = dlg.Display(RelayNo, FunctionNo, FunctionCode, ParameterCode, SecurityLevels, ePanelType.pnl2212)
		
PROC_EXIT: 
		On Error Resume Next
		dlg = Nothing
		Exit Function
		
PROC_ERR: 
        ' Errors are reported to the caller as their number rather than raised.
        Display = Err().Number
        Resume PROC_EXIT
        Resume
	End Function
End Class
