Option Strict Off
Option Explicit On
Option Compare Binary
Imports Microsoft.VisualBasic.Compatibility
''' <summary>
''' One display entry. Color starts as white in OLE color form.
''' </summary>
<System.Runtime.InteropServices.ProgId("clsListItem_NET.clsListItem")> Public Class clsListItem
	Public Key As String
	Public Item As String
	Public Value As Object
	Public Color As Integer
	Public Description As String
	Public Hidden As Boolean
	Public Dynamic As Boolean
	Public I As Short
	Public S As Short
	Public P As Short
	
	''' <summary>
	''' Overwrites every field, Key included, from another item. Passing Nothing leaves this item
	''' unchanged.
	''' </summary>
	Public Sub Copy(ByRef copyListItem As clsListItem)
		If Not copyListItem Is Nothing Then
            With copyListItem
                Key = .Key
                Item = .Item
                Value = .Value
                Color = .Color
                Description = .Description
                Hidden = .Hidden
                Dynamic = .Dynamic
                I = .I
                S = .S
                P = .P
            End With
		End If
	End Sub
	
	''' <summary>
	''' Returns an 11-element array. Index 0 is left unused so that indices 1 to 10 line up with
	''' DeSerialize. Key is at index 1.
	''' </summary>
	Public Function Serialize() As Object
		'UPGRADE_WARNING: Couldn't resolve default property of object Serialize. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		Serialize = VB6.CopyArray(New Object() {Nothing, Key, Item, Value, Color, Description, Hidden, Dynamic, I, S, P})
	End Function
	
	''' <summary>
	''' Reads indices 2 to 10 only, because the key at index 1 is set by clsListItems.Add. With
	''' Resume Next, a missing or mistyped element is skipped and that field keeps its old value.
	''' The return value is always 0.
	''' </summary>
	Public Function DeSerialize(ByRef Stream As Object) As Integer
		On Error Resume Next
		
		'UPGRADE_WARNING: Couldn't resolve default property of object Stream(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		Item = Stream(2)
		'UPGRADE_WARNING: Couldn't resolve default property of object Stream(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		Value = Stream(3)
		'UPGRADE_WARNING: Couldn't resolve default property of object Stream(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		Color = Stream(4)
		'UPGRADE_WARNING: Couldn't resolve default property of object Stream(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		Description = Stream(5)
		'UPGRADE_WARNING: Couldn't resolve default property of object Stream(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		Hidden = Stream(6)
		'UPGRADE_WARNING: Couldn't resolve default property of object Stream(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		Dynamic = Stream(7)
		'UPGRADE_WARNING: Couldn't resolve default property of object Stream(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		I = Stream(8)
		'UPGRADE_WARNING: Couldn't resolve default property of object Stream(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		S = Stream(9)
		'UPGRADE_WARNING: Couldn't resolve default property of object Stream(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		P = Stream(10)
	End Function
	
	Private Sub Class_Initialize_Renamed()
		Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
	End Sub
	Public Sub New()
		MyBase.New()
		Class_Initialize_Renamed()
	End Sub
End Class
''' <summary>
''' An ordered list of items. Items with a key can be looked up by that key.
''' </summary>
<System.Runtime.InteropServices.ProgId("clsListItems_NET.clsListItems")> Public Class clsListItems
	Implements System.Collections.IEnumerable
	
	Private mCol As Collection
	Public iDisplayValueSelection As Short
	
	''' <summary>
	''' An empty key adds the item without a key. A key that is already present makes Collection.Add
	''' raise an error, and that error passes to the caller.
	''' </summary>
	Public Function Add(ByRef sKey As String, Optional ByRef Item As String = "", Optional ByRef Value As Object = Nothing) As clsListItem
		'create a new object
		Dim objNewMember As New clsListItem
		
		'set the properties passed into the method
		objNewMember.Key = sKey
		objNewMember.Item = Item
		objNewMember.Value = Value
		
		If Len(sKey) = 0 Then
			mCol.Add(objNewMember)
		Else
			mCol.Add(objNewMember, sKey)
		End If
		
		'return the object created
		Add = objNewMember
		'UPGRADE_NOTE: Object objNewMember may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
		objNewMember = Nothing
		
	End Function
	
	''' <summary>
	''' Replaces all current items with field-by-field copies of Source's items. If an error occurs,
	''' the copy stops and keeps what was copied so far. If Source is Nothing, the list ends up
	''' empty.
	''' </summary>
	Public Function Copy(ByRef Source As clsListItems)
		On Error GoTo ErrHandler
		
		mCol = New Collection
		
		Dim objItem As clsListItem
		Dim objNewItem As clsListItem
		
		iDisplayValueSelection = Source.iDisplayValueSelection
		For	Each objItem In Source
            objNewItem = Add(objItem.Key, objItem.Item, objItem.Value)
            objNewItem.Color = objItem.Color
            objNewItem.Description = objItem.Description
            objNewItem.Hidden = objItem.Hidden
            objNewItem.Dynamic = objItem.Dynamic
            objNewItem.I = objItem.I
            objNewItem.S = objItem.S
            objNewItem.P = objItem.P
		Next objItem		
		
ExitHandler: 
		'UPGRADE_NOTE: Object objNewItem may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
		objNewItem = Nothing
		'UPGRADE_NOTE: Object objItem may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
		objItem = Nothing
		Exit Function
		
ErrHandler: 
		Resume ExitHandler
	End Function
	
	''' <summary>
	''' Layout: index 0 is unused, index 1 holds iDisplayValueSelection, and each item's array
	''' follows from index 2. Example: 3 items give an upper bound of 4, with items at 2, 3 and 4.
	''' An empty list returns Nothing.
	''' </summary>
	Public Function Serialize() As Object
		Dim I As Short
		
		If mCol.Count > 0 Then
            Dim objTransfer As Object() = New Object(mCol.Count + 1) {}
            objTransfer(1) = iDisplayValueSelection    'Indicates which display field to use.
            Dim lpCopyPnt As clsListItem
            I = 2
            For	Each lpCopyPnt In mCol
                objTransfer(I) = lpCopyPnt.Serialize
                I = I + 1
            Next
            Serialize = objTransfer
		End If
	End Function
	
	''' <summary>
	''' New items are added after any existing ones; the list is not cleared first. With Resume
	''' Next, a bad element is skipped and the loop continues.
	''' </summary>
	Public Function DeSerialize(ByRef Stream As Object)
		On Error Resume Next
		
		Dim I As Short
		Dim pCopyPnt As clsListItem
		
		I = UBound(Stream)
		'UPGRADE_WARNING: Couldn't resolve default property of object Stream(1). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If CInt(VarType(Stream(1))) = CInt(VariantType.Short) Then
			'UPGRADE_WARNING: Couldn't resolve default property of object Stream(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			iDisplayValueSelection = Stream(1)
			For	J As Short = 2 To I
				pCopyPnt = Nothing
				'UPGRADE_WARNING: Couldn't resolve default property of object Stream(J)(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				pCopyPnt = Add(Stream(J)(1))
				' Get the value for this key.
				pCopyPnt.DeSerialize(Stream(J))
			Next J
		Else
			For	J As Short = 1 To I
				pCopyPnt = Nothing
				'UPGRADE_WARNING: Couldn't resolve default property of object Stream(J)(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				pCopyPnt = Add(Stream(J)(1))
				' Get the value for this key.
				pCopyPnt.DeSerialize(Stream(J))
			Next J
		End If
	End Function
	
	''' <summary>
	''' Accepts a key or a 1-based index. Returns Nothing instead of raising an error when the key
	''' or index is missing.
	''' </summary>
	Default Public ReadOnly Property Item(ByVal vntIndexKey As Object) As clsListItem
        Get
            On Error GoTo ErrHandler
            Item = mCol.Item(vntIndexKey)
ExitHandler:
            Exit Property

ErrHandler:
            Item = Nothing
            Resume ExitHandler

        End Get
	End Property
	
	Public ReadOnly Property Count() As Integer
		Get
			Count = mCol.Count()
		End Get
    End Property
	
	Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        'UPGRADE_WARNING: Return value 'GetEnumerator' was changed from 'System.Collections.IEnumerator to 'System.Collections.IEnumerator. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="3E73CCD9-6DA9-402E-B3A4-1361587CCF56"'
		GetEnumerator = mCol.GetEnumerator
	End Function
	
	''' <summary>
	''' Removing a key or index that is missing does nothing.
	''' </summary>
	Public Sub Remove(ByRef vntIndexKey As Object)
		On Error Resume Next
        'UPGRADE_WARNING: Couldn't resolve default property of object vntIndexKey. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        mCol.Remove(vntIndexKey)
	End Sub
	
	
	Private Sub Class_Initialize_Renamed()
		mCol = New Collection
		iDisplayValueSelection = 0
	End Sub
	Public Sub New()
		MyBase.New()
		Class_Initialize_Renamed()
	End Sub
	
	Private Sub Class_Terminate_Renamed()
		'destroy collection
		'UPGRADE_NOTE: Object mCol may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
		mCol = Nothing
	End Sub
	Protected Overrides Sub Finalize()
		Class_Terminate_Renamed()
		MyBase.Finalize()
	End Sub
End Class
