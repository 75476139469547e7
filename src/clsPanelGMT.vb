' COM-callable wrapper that opens frmPanelGMT with the hour, minute, behind, daylight-saving and
' security values, and returns its result.
Option Explicit On

Imports System.Runtime.InteropServices

<ProgId("clsPanelGMT_NET.clsPanelGMT")> _
Public Class clsPanelGMT

        Public Function Display(ByRef iHrs As Short, ByRef iMins As Short, ByRef iIsPanelBehind As Short, ByRef iPanelDayLightSaving As Short, ByRef SecurityLevels As Object) As Integer

            ' With no error handler here, an exception from the form reaches the caller and skips
            ' the reset below.
            Dim Dialog As New frmPanelGMT

            Display = Dialog.Display(iHrs, iMins, iIsPanelBehind, iPanelDayLightSaving, SecurityLevels)

            Dialog = Nothing

            Exit Function

        End Function
End Class
