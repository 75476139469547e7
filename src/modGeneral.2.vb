' Holds application-wide status codes, names and shared global objects, and declares two
' bit-handling routines imported from an external DLL that take their flags by reference.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Module modGeneral
	
	Private Const mcMODULE_NAME As String = "modGeneral"
	Public Const SUCCESS As Short = 0
	Public Const FAILURE As Short = 1
	
	Public Const APP_NAME As String = "RPS"
	
	Public gString As Object
	Public gErrObj As Object
	
	Public Const TBL_PANELNOTES As String = "PanelNotes"
    Declare Function BitGet0 Lib "qpro32.dll" (ByRef flags As Object, ByVal bit As Integer) As Integer

    Public gWarningLevel As Short
    Declare Function BitPack0 Lib "qpro32.dll" (ByRef flags As Object, ByVal bit As Integer, ByVal numbits As Integer, ByVal newbits As Integer) As Integer
End Module
