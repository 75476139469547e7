' Opens the circuit style dialog for COM callers, passing option and result by reference and
' returning its status.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

<System.Runtime.InteropServices.ProgId("clsCircuitStyle_NET.clsCircuitStyle")> Public Class clsCircuitStyleEZ200
	
	
	Function Display(ByRef vOption As Short, ByRef res As Object) As Integer
		'+++ VerSioN 2.0.10 +++
		On Error GoTo PROC_ERR
		
		Dim uDlg As New frmCircuitStyle
		Display = uDlg.Display(vOption, res)
		
PROC_EXIT: 
		'+++ VerSioN 2.0.10 +++
		On Error Resume Next

		uDlg = Nothing
		Exit Function
		
PROC_ERR: 
		'+++ VerSioN 2.0.10 +++
		Display = Err.Number
		
		' The error number becomes the result, and cleanup still runs.
		Resume PROC_EXIT
		
		Resume 
	End Function
End Class
