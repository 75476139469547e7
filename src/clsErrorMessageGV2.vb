' COM-callable wrapper that shows frmErrorSIA_GV2 for the given item numbers, values, security
' levels and panel type. Display neither reads nor writes the public fields.
Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices

<ProgId("clsErrorMessageGV2_NET.clsErrorMessageGV2")> _
Public Class clsErrorMessageGV2

    Public ParameterName As String
    Public AreaNo As Short
    Public DefaultVal As Object
    Public SIARangeMin As Object
    Public SIARangeMax As Object
    Public DesiredVal As Object

    Public AllowedCharacters As String
    Public AllowedString As Object

    Public Function Display(ByRef vItemNo() As Object, ByRef vValue() As Object, ByRef SecurityLevels As Object, ByRef PanelType As Short, ByRef bThroughComm As Boolean) As Integer
        On Error GoTo L1

        Dim Dialog As New frmErrorSIA_GV2
        Display = Dialog.Display(vItemNo, vValue, SecurityLevels, PanelType, bThroughComm)

L0:
        ' Cleanup runs with errors ignored, so a failure here cannot jump back into the handler at
        ' L1.
        On Error Resume Next
        Dialog = Nothing
        Exit Function
L1:
        ' On failure the error number becomes the return value, then Resume L0 clears the error
        ' and runs the cleanup.
        Display = Err.Number
        Resume L0
        Resume 'started after code restore
    End Function

End Class
