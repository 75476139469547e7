Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
<System.Runtime.InteropServices.ProgId("clsRelayParam_2112_NET.clsRelayParam_2112")> Public Class clsRelayParam_2112
	
	''' <summary>
	''' Same dialog for a 2112 panel, whose function list stops at code 18 and whose point list has
	''' 8 entries. Returns 0 on OK, 1 otherwise, or an error number.
	''' </summary>
	Public Function Display(ByRef RelayNo As Object, ByRef FunctionNo As Object, ByRef FunctionCode As Object, ByRef ParameterCode As Object, ByRef SecurityLevels As Object) As Integer
        On Error GoTo Err_Renamed
        'Set the characteristics of the object

        Dim frmRelayParams As New frmRelayParams2000
        Display = frmRelayParams.Display(RelayNo, FunctionNo, FunctionCode, ParameterCode, SecurityLevels, modPanelTypes.ePanelType.pnl2112)

        'UPGRADE_NOTE: Object frmRelayParams may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        frmRelayParams = Nothing


Exit_Renamed: 
        On Error Resume Next

        Exit Function

Err_Renamed: 
        Display = Err.Number

        Resume Exit_Renamed
        Resume
    End Function
End Class
