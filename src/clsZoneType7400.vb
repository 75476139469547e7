' Opens a new frmZoneType7400 dialog for one call, passes the zone arguments and security levels
' through by reference, and returns the dialog's result code unchanged.
Option Strict Off
Option Explicit On
<System.Runtime.InteropServices.ProgId("clsZoneType7400_NET.clsZoneType7400")> Public Class clsZoneType7400

    Public Function Display(ByRef iZoneNum As Object, ByRef iDSRF As Object, ByRef iZoneType As Object, ByRef iMultiZoneType As Object, ByRef SecurityLevels As Object) As Integer
        Dim Ret As Integer
        Dim DlgZoneType As New frmZoneType7400
        Ret = DlgZoneType.Display(iZoneNum, iDSRF, iZoneType, iMultiZoneType, SecurityLevels)
        DlgZoneType = Nothing
        Display = Ret
    End Function
End Class
