' Keeps an ordered collection of clsListItem entries, optionally keyed, creates entries through
' Add, and flattens the whole set through Serialize. Serialize puts the display selection flag
' first and then calls each entry's own Serialize, giving a nested object array. The collection is
' created in the constructor, and every other member relies on it already existing.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
<System.Runtime.InteropServices.ProgId("clsListItems_NET.clsListItems")> Public Class clsListItems
	Implements System.Collections.IEnumerable
	'local variable to hold collection
	Private mCol As Collection
	''' <summary>
	''' Written to slot 1 of the serialized output, and starts at 0.
	''' </summary>
	Public iDisplayValueSelection As Short
	
	''' <summary>
	''' Builds a new entry from the arguments and returns it. An empty key adds the entry unkeyed. A
	''' key that already exists in the collection makes Collection.Add raise an error, and no entry
	''' is added.
	''' </summary>
	Public Function Add(ByRef sKey As String, Optional ByRef Item As String = "", Optional ByRef Value As Object = Nothing) As clsListItem
		'create a new object
		Dim objNewListItem As clsListItem
		
		'set the properties passed into the method
		objNewListItem = New clsListItem
		objNewListItem.Key = sKey
		objNewListItem.Item = Item
		objNewListItem.Value = Value
		
		If Len(sKey) = 0 Then
			mCol.Add(objNewListItem)
		Else
			mCol.Add(objNewListItem, sKey)
		End If
		
		'return the object created
		Add = objNewListItem
		objNewListItem = Nothing
	End Function
	
	Public Function Serialize() As Object
		Dim i As Short
		Dim objTemp As clsListItem
		Dim objTransfer As Object
		
		' With no entries, objTransfer is never sized, so Nothing is returned. For example, three
		' entries give an array with upper bound 4: slot 0 unused, slot 1 the selection flag, and
		' slots 2 to 4 the entries in insertion order.
		If mCol.Count > 0 Then
			ReDim objTransfer(mCol.Count + 2 - 1)
			objTransfer(1) = iDisplayValueSelection
			
			i = 2
			For	Each objTemp In mCol
				objTransfer(i) = objTemp.Serialize
				i = i + 1
			Next objTemp
		End If
		
        Serialize = objTransfer
    End Function

    Public ReadOnly Property Count() As Integer
        Get
            Count = mCol.Count
        End Get
    End Property

    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator

    End Function

    Private Sub Class_Initialize_Renamed()
        'creates the collection when this class is created
        mCol = New Collection
        iDisplayValueSelection = 0
    End Sub
    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub
	
	Private Sub Class_Terminate_Renamed()
		'destroys collection when this class is terminated
		mCol = Nothing
	End Sub
	''' <summary>
	''' Drops the reference to the collection when the object is finalized.
	''' </summary>
	Protected Overrides Sub Finalize()
		Class_Terminate_Renamed()
		MyBase.Finalize()
	End Sub
	
End Class
