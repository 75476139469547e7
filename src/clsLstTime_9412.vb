' Creates a fresh frmCustDisplayStringList on each call and returns its Display result, passing
' Index and res through by reference.
Option Strict Off
Option Explicit On
Option Compare Binary
<System.Runtime.InteropServices.ProgId("clsLstTime_9412_NET.clsLstTime_9412")> Public Class clsLstTime_9412
	
	Public Function Display(ByRef Index As Short, ByRef res As Object) As Integer
		On Error GoTo ErrHandler
		
        Dim frmDisplayList As New frmCustDisplayStringList
		'UPGRADE_WARNING: Couldn't resolve default property of object res. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		Display = frmDisplayList.Display(Index, res)
		
ExitHandler: 
		frmDisplayList = Nothing
		Exit Function
		
ErrHandler: 
		' Errors come back as their number rather than being raised to the caller.
		Display = Err.Number
		Resume ExitHandler
	End Function
End Class
