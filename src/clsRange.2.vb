' Holds one keyed range with a colour, white unless set, and packs its four fields into a flat
' array for callers that need a plain form.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

<System.Runtime.InteropServices.ProgId("clsRange_NET.clsRange")> Public Class clsRange

    Public Key As String
    Public Min As Object 'double
    Public Max As Object 'double
    Public Color As Integer

    Public Function Serialize() As Object
        ' Slot 0 is left empty, so Key, Min, Max and Color sit at indexes 1 to 4.
        Dim rv(4) As Object
        rv(1) = Key
        rv(2) = Min
        rv(3) = Max
        rv(4) = Color
        Return VB6.CopyArray(rv)
    End Function

    Private Sub Class_Initialize_Renamed()
        ' Stored as an OLE colour integer, not as a Color structure.
        Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
    End Sub
    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub
End Class
