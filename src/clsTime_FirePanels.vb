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
End Class
