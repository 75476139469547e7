' Opens the pulse-count form for the 6412 panel type, passing the name, both intervals, the
' current count and time selection and the security collection through by reference.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports DordeVex.modPanelTypes
<System.Runtime.InteropServices.ProgId("clsPulseCount_6412_NET.clsPulseCount_6412")> Public Class clsPulseCount_6412
	
	Public Function Display(ByRef vName As Object, ByRef vInterval1 As Object, ByRef vInterval2 As Object, ByRef vPulseCount As Object, ByRef vPulseCountTime As Object, ByRef SecurityLevels As Object) As Integer
		
		On Error GoTo ErrorHandler
		
		Dim f As New frmPulseCount6412
		
		' Returns 0 on OK, 1 on cancel, or an error number.
		Display = f.Display(vName, vInterval1, vInterval2, vPulseCount, vPulseCountTime, SecurityLevels, ePanelType.pnl6412)
		
CleanUp: 
		On Error Resume Next
		
		f = Nothing
		
		Exit Function
		
ErrorHandler: 
		
		Display = Err.Number
		Resume CleanUp
		Resume
		
	End Function
End Class
