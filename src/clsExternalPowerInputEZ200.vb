' COM-callable wrapper that opens frmExternalPower with vOption and res, and returns its result or
' the error number on failure.
Imports System.Runtime.InteropServices

<ProgId("clsExternalPowerInput_NET.clsExternalPowerInput")> _
Public Class clsExternalPowerInputEZ200

        Public Function Display(ByRef vOption As Short, ByRef res As Object) As Integer
            On Error GoTo L1

            Dim Dialog As frmExternalPower
            Dialog = New frmExternalPower

            Display = Dialog.Display(vOption, res)

L0:
            On Error Resume Next
            ' Only this local reference is released, and the form is not closed here.
            Dialog = Nothing
            Exit Function
L1:
            Display = Err.Number
            Resume L0
            Resume 'started after code restore
        End Function

End Class
