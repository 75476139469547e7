' Reuses the 6412 pulse-count form for the 7240 panel type; only the panel type argument differs
' from the 6412 wrapper.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports DordeVex.modPanelTypes
<System.Runtime.InteropServices.ProgId("clsPulseCount_7240_NET.clsPulseCount_7240")> Public Class clsPulseCount_7240
	
	Public Function Display(ByRef vName As Object, ByRef vInterval1 As Object, ByRef vInterval2 As Object, ByRef vPulseCount As Object, ByRef vPulseCountTime As Object, ByRef SecurityLevels As Object) As Integer
		
		On Error GoTo ErrorHandler
		
		Dim f As New frmPulseCount6412
		
		' The count and time selections are written back into vPulseCount and vPulseCountTime only
		' when the user presses OK; errors return their number.
		Display = f.Display(vName, vInterval1, vInterval2, vPulseCount, vPulseCountTime, SecurityLevels, ePanelType.pnl7240)
		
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
