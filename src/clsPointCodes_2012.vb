' Opens the shared point-codes form for the 2012 panel type and returns that form's result,
' passing the point number and code through by reference.
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports DordeVex.modPanelTypes
<System.Runtime.InteropServices.ProgId("clsPointCodes_2012_NET.clsPointCodes_2012")> Public Class clsPointCodes_2012
	
	' PURPOSE: Executes the Outputs / Point Codes dialog box.
	
	Public Function Display(ByRef PointNum As Object, ByRef PointCode As Object) As Integer
		
		On Error GoTo ErrorHandler
		
		Dim f As New frmPointCodes2000
		
		Display = f.Display(PointNum, PointCode, ePanelType.pnl2012)
		
CleanUp: 
		On Error Resume Next
		
		f = Nothing
		
		Exit Function
		
ErrorHandler: 
		
		' Any error becomes the return value instead.
		Display = Err.Number
		Resume CleanUp
		Resume
		
	End Function
End Class
