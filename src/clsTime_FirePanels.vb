Option Strict Off
Option Explicit On

''' <summary>
''' COM clients create this class through the ProgId given here.
''' </summary>
<System.Runtime.InteropServices.ProgId("clsTime_FirePanels_NET.clsTime_FirePanels")> Public Class clsTime_FirePanels
#Region "'Local Constants'"
    '$Folder=""
#End Region
#Region "'Class Declarations'"
#End Region

    ''' <summary>
    ''' Opens frmTime on iTime (minutes since midnight), as every other class opens its form; its
    ''' result comes back, or the number of an error raised.
    ''' </summary>
    Public Function Display(ByRef iTime As Short, ByRef res As Object) As Integer
        On Error GoTo L1
        Dim Dialog As New frmTime
        Display = Dialog.Display(iTime, res)
L0:
        On Error Resume Next
        Dialog = Nothing
        Exit Function
L1:
        Display = Err.Number
        Resume L0
    End Function
End Class
