' Exposes a COM-registered entry point that opens a new notes form and hands it the six arguments
' by reference. It returns the form's Display result, or the error number if the call fails.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic

<System.Runtime.InteropServices.ProgId("clsPanelNotes_NET.clsPanelNotes")> Public Class clsPanelNotes

    Public Function Display(ByRef PanelGUID As Object, ByRef NoteHeader As Object, ByRef NoteTypeID As Object, ByRef Content As Object, ByRef FirstLine As Object, ByRef IsInMemory As Object) As Integer
        On Error GoTo Proc_Err
        Dim frm As New frmPanelNotes
        Display = frm.Display(PanelGUID, NoteHeader, NoteTypeID, Content, FirstLine, IsInMemory)
Proc_Exit:
        ' Errors are ignored from here on so that releasing the form during cleanup cannot raise a
        ' second error.
        On Error Resume Next
        frm = Nothing
        Exit Function
Proc_Err:
        Display = Err.Number
        Resume Proc_Exit
    End Function

End Class
