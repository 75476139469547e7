' Exposes a COM-registered entry point for the phone line fault response options form. It returns
' 0 when the user confirms and 1 when they cancel. On OK, the form writes the three check states
' back through the ByRef arguments.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic

<System.Runtime.InteropServices.ProgId("clsPhoneOptions_6412_NET.clsPhoneOptions_6412")> Public Class clsPhoneOptions_6412

    ''' <summary>
    ''' vPanelType is converted to the form's ePanelType parameter at the call. A value that cannot
    ''' be converted there is reported as an error number.
    ''' </summary>
    Public Function Display(ByRef vTrouble As Object, ByRef vOn As Object, ByRef vOff As Object, ByRef SecurityLevels As Object, ByVal vPanelType As Object) As Integer
        On Error GoTo Proc_Err
        Dim frm As New frmPhoneOptions6412
        Display = frm.Display(vTrouble, vOn, vOff, SecurityLevels, vPanelType)
Proc_Exit:
        On Error Resume Next
        frm = Nothing
        Exit Function

Proc_Err:
        Display = Err.Number
        Resume Proc_Exit
    End Function

End Class
