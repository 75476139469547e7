<System.Runtime.InteropServices.ProgId("clsOutputFunctions7400_NET.clsOutputFunctions7400")> _
Public Class clsOutputFunctions7400
'---------------------------------------------------------------------------------------
' Method : display
' Date : 6/1/00
' Purpose: this function loads/unloads the output functions form. Buttons on the form
'          will allow users to create/edit/delete omon events and output functions.
'---------------------------------------------------------------------------------------
Public Function Display(ByRef vName As Object, ByRef vType As Object, ByRef vOption As Object, ByRef vFirstZone As Object, ByRef vSecondZone As Object, ByRef SecurityLevels As Object) As Integer
   ' Any error while creating or showing the form makes this return Err.Number instead of the
   ' dialog result.
   On Error GoTo Proc_Err

      Dim objForm As DordeVex.frmOutputFuncs7400

      objForm = New DordeVex.frmOutputFuncs7400

      Display = objForm.Display(vName, vType, vOption, vFirstZone, vSecondZone, SecurityLevels)

Proc_Exit:
   ' Errors during cleanup are ignored, so the result or error number already set is returned
   ' unchanged.
   On Error Resume Next
       objForm = Nothing
   Exit Function

Proc_Err:
   Display = Err.Number
   Resume Proc_Exit
   Resume

End Function
End Class
