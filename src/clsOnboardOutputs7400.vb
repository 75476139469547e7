' Creates a fresh frmOnboardOutputs7400 on each call and returns its Display result, forwarding
' all four arguments by reference.
Option Strict Off
Option Explicit On
Option Compare Binary
<System.Runtime.InteropServices.ProgId("clsOnboardOutputs7400_NET.clsOnboardOutputs7400")> Public Class clsOnboardOutputs7400
	
	Public Function Display(ByRef vName As Object, ByRef vType As Object, ByRef vOption As Object, ByRef SecurityLevels As Object) As Integer
		On Error GoTo ErrHandler
		
        Dim frmOnboardOutputs As New frmOnboardOutputs7400
		Display = frmOnboardOutputs.Display(vName, vType, vOption, SecurityLevels)
		
ExitHandler: 
		frmOnboardOutputs = Nothing
		Exit Function
		
ErrHandler: 
		' Errors, including ones thrown inside the form, are returned as their number instead of
		' being raised.
		Display = Err.Number
		Resume ExitHandler
	End Function
End Class
