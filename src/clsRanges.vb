' Keeps an ordered collection of clsRange items that Add creates, each with or without a key.
' Serialize flattens them into an array of each range's own serialized array. Count and
' enumeration pass straight through to the inner Collection, which the constructor creates, so
' every member relies on New having run.
Option Strict Off
Option Explicit On

<System.Runtime.InteropServices.ProgId("clsRanges_NET.clsRanges")> Public Class clsRanges
    Implements System.Collections.IEnumerable

    Private mCol As Collection

    ''' <summary>
    ''' Adds a range under sKey; an empty key adds it without one, as clsListItems.Add does.
    ''' </summary>
    Public Function Add(ByRef sKey As String, ByRef Min As Object, ByRef Max As Object) As clsRange
        Dim objNewRange As New clsRange
        objNewRange.Key = sKey
        objNewRange.Min = Min
        objNewRange.Max = Max
        ' A non-empty key that is already present makes Collection.Add raise an error, and no
        ' range is stored.
        If Len(sKey) = 0 Then
            mCol.Add(objNewRange)
        Else
            mCol.Add(objNewRange, sKey)
        End If
        Add = objNewRange
    End Function

    Public Function Serialize() As Object
        ' With no ranges the function returns Nothing, not an empty array.
        If mCol.Count > 0 Then
            Dim rv As Object, i As Short
            ' Sizing to Count leaves slot 0 unused, matching clsRange.Serialize. With two ranges,
            ' they fill rv(1) and rv(2) in insertion order.
            ReDim rv(mCol.Count)
            i = 1
            Dim r As clsRange
            For Each r In mCol
                rv(i) = r.Serialize
                i = i + 1
            Next

            Return rv
        End If
    End Function

#Region "Column-like Functionality"
	Public ReadOnly Property Count() As Integer
		Get
			Count = mCol.Count
		End Get
	End Property
	
	Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
		GetEnumerator = mCol.GetEnumerator
	End Function
#End Region

    Private Sub Class_Initialize_Renamed()
        mCol = New Collection
    End Sub
    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub
	
	Private Sub Class_Terminate_Renamed()
		mCol = Nothing
	End Sub
End Class
