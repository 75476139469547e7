Option Strict Off
Option Explicit On
Option Compare Binary
<System.Runtime.InteropServices.ProgId("clsOctalRelays7400_NET.clsOctalRelays7400")> Public Class clsOctalRelays7400
	
	''' <summary>
	''' Passes all five arguments by reference, so any changes the form makes reach the caller.
	''' Returns the form's result, or the error number if the form cannot be created or shown.
	''' </summary>
	Public Function Display(ByRef vName As Object, ByRef vType As Object, ByRef vOption As Object, ByRef vData As Object, ByRef SecurityLevels As Object) As Integer
		On Error GoTo ErrHandler
		
        Dim frmOctalRelays As New frmOctalRelays7400
		'UPGRADE_WARNING: Couldn't resolve default property of object vName. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		'UPGRADE_WARNING: Couldn't resolve default property of object SecurityLevels. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		'UPGRADE_WARNING: Couldn't resolve default property of object frmOctalRelays.Display(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		Display = frmOctalRelays.Display(vName, vType, vOption, vData, SecurityLevels)

' The form reference is cleared on both the success path and the error path.
ExitHandler: 
		frmOctalRelays = Nothing
		Exit Function
		
ErrHandler: 
		Display = Err.Number
		Resume ExitHandler
	End Function
End Class
