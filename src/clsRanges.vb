Option Strict Off
Option Explicit On

<System.Runtime.InteropServices.ProgId("clsRanges_NET.clsRanges")> Public Class clsRanges
    Implements System.Collections.IEnumerable

    Private mCol As Collection


    ''' <summary>
    ''' Returns Nothing for an empty list, otherwise a Count+1 array with slot 0 empty and one
    ''' serialized range per slot.
    ''' </summary>
    Public Function Serialize() As Object
        If mCol.Count > 0 Then
            Dim rv As Object, i As Short
            ReDim rv(mCol.Count)
            i = 1
            Dim r As clsRange
            ' Every item must be a clsRange, or the loop variable cast fails.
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
