<System.Runtime.InteropServices.ProgId("clsOutputFunctions_6412_NET.clsOutputFunctions_6412")> _
Public Class clsOutputFunctions_6412
'---------------------------------------------------------------------------------------
' Method : Display
' Date   : 2/7/2000
' Purpose: This function loads/unloads the output function form. Buttons on the form
'          will allow users to create/edit/delete pulse functions for 6412 expanders 
'          and 7400 cards.
'---------------------------------------------------------------------------------------
Public Function Display(ByRef vName As Object, ByRef vCode As Object, ByVal vPanelType As Object) As Integer
   On Error GoTo Proc_Err

   Dim objForm As New frmOutputFuncs6412
   ' A vPanelType that cannot convert to ePanelType raises an error here, and its error number is
   ' returned.
   Display = objForm.Display(vName, vCode, CType(vPanelType, modPanelTypes.ePanelType))
      
Proc_Exit:
   ' Cleanup ignores errors, so the caller gets the value already set in Display.
   On Error Resume Next
   objForm = Nothing
   Exit Function

Proc_Err:
   Display = Err.Number
   Resume Proc_Exit
   Resume
End Function
End Class
