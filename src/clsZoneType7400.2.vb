' Wraps the zone-type dialog: Display builds a fresh frmZoneType7400, passes all five arguments by
' reference to that form's Display, and returns its result.
Option Explicit On

<System.Runtime.InteropServices.ProgId("clsZoneType7400_NET.clsZoneType7400")> Public Class clsZoneType7400

	Public Function Display(ByRef iZoneNum As Object, ByRef iDSRF As Object, ByRef iZoneType As Object, ByRef iMultiZoneType As Object, ByRef SecurityLevels As Object) As Integer
		Dim fZoneTypeDlg As New frmZoneType7400
		Display = fZoneTypeDlg.Display(iZoneNum, iDSRF, iZoneType, iMultiZoneType, SecurityLevels)
		fZoneTypeDlg = Nothing
	End Function

End Class
