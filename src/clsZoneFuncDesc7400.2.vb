' Exposes the zone function description form to COM under a ProgId, creating a new form on each
' call and returning whatever that form's Display returns.
Option Explicit
<System.Runtime.InteropServices.ProgId("clsZoneFuncDesc7400_NET.clsZoneFuncDesc7400")> _
    Public Class clsZoneFuncDesc7400

    'Displays the Zone Function Description dialog.
    Public Function Display(ByRef vName As Object, ByRef vRetVal As Object, ByRef iFunction As Object, ByRef iZoneAlarmVerify As Short, ByRef SecurityLevels As Object) As Integer

        Dim obj As New frmZoneFuncDesc7400
        '--- Display the form.
        Display = obj.Display(vName, vRetVal, iFunction, iZoneAlarmVerify, SecurityLevels)
        obj = Nothing

    End Function

End Class
