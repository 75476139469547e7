' Holds the fields of one list entry and can copy them from another entry or flatten them into an
' object array, and a new entry starts with white as its color.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
<System.Runtime.InteropServices.ProgId("clsListItem_NET.clsListItem")> Public Class clsListItem
	'Member variables
	Public Key As String
	Public Item As String
	Public Value As Object
	Public Color As Integer
	Public Description As String
	Public Hidden As Boolean
	Public Dynamic As Boolean
	Public I, S, P As Short
	
	''' <summary>
	''' Copies every field from the given entry onto this one, and does nothing when the argument is
	''' Nothing.
	''' </summary>
	Public Sub Copy(ByRef copyListItem As clsListItem)
		Dim off As clsListItem
		
		If Not (copyListItem Is Nothing) Then
			off = copyListItem
			Key = off.Key
			Item = off.Item
			Value = off.Value
			Color = off.Color
			Description = off.Description
            Hidden = off.Hidden
            Dynamic = off.Dynamic
            I = off.I
            S = off.S
            P = off.P
			off = Nothing
		End If
	End Sub
	
	''' <summary>
	''' Fills indices 1 to 10 of an 11-slot array in field order and leaves index 0 empty, so
	''' readers of the result must start at index 1.
	''' </summary>
	Public Function Serialize() As Object
        'Serialize the object
        Dim objReturn(10)
        'Do not serialize key value
        objReturn(1) = Key
		objReturn(2) = Item
		objReturn(3) = Value
		objReturn(4) = Color
		objReturn(5) = Description
		objReturn(6) = Hidden
        objReturn(7) = Dynamic
        objReturn(8) = I
        objReturn(9) = S
        objReturn(10) = P
		Serialize = VB6.CopyArray(objReturn)
	End Function
	
	Private Sub Class_Initialize_Renamed()
		
		' Color holds an OLE color integer, not a .NET Color value.
		Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
	End Sub
	Public Sub New()
		MyBase.New()
		Class_Initialize_Renamed()
	End Sub
	
End Class
