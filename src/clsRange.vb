' Holds a key, a minimum, a maximum and a color, and converts them to and from a plain object
' array.
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
<System.Runtime.InteropServices.ProgId("clsRange_NET.clsRange")> Public Class clsRange

	Public Key As String ' LCD Macro Key
	Public Min As Object
	Public Max As Object
	Public Color As Integer ' 6600 LCD Color.

	Public Function Serialize() As Object
		' Only slots 1 to 4 are filled and slot 0 stays empty, matching the indexes DeSerialize
		' reads.
		Dim Temp(4) As Object
		Temp(1) = Key
		Temp(2) = Min
		Temp(3) = Max
		Temp(4) = Color

		Serialize = VB6.CopyArray(Temp)
	End Function

	Public Function DeSerialize(ByRef Stream As Object) As Integer
		' A failing read is skipped, leaving that field unchanged.
		On Error Resume Next

		Key = Stream(1)
		Min = Stream(2)
		Max = Stream(3)
		Color = Stream(4)
	End Function

	Public Sub New()
		MyBase.New()
		Class_Initialize_Renamed()
	End Sub

	Private Sub Class_Initialize_Renamed()
		Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
	End Sub
End Class
