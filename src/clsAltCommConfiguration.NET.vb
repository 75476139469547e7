' Gives COM callers the alternate communication configuration dialog. All seven arguments pass by
' reference, so the dialog can write the chosen indexes back into them.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

<System.Runtime.InteropServices.ProgId("clsAltCommConfiguration_NET.clsAltCommConfiguration")> Public Class clsAltCommConfiguration

	Function Display(ByRef vName As Object, ByRef vMode As Object, ByRef vAlarm As Object, ByRef vOpenClose As Object, ByRef vAll As Object, ByRef SecurityLevels As Object, ByRef iItemNo As Short) As Integer
		'+++ VerSioN 2.0.10 +++
		On Error GoTo PROC_ERR

		Dim uDlg As New frmAltCommConfiguration
		' Returns 0 on OK, 1 on cancel, or an error number.
		Display = CInt(uDlg.Display(vName, vMode, vAlarm, vOpenClose, vAll, SecurityLevels, iItemNo))

PROC_EXIT:
		'+++ VerSioN 2.0.10 +++
		On Error Resume Next

		uDlg = Nothing
		Exit Function
		
PROC_ERR: 
		'+++ VerSioN 2.0.10 +++
		Display = Err.Number
		
		
		Resume PROC_EXIT
		
		Resume 
	End Function
End Class
