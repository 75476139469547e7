' Stand-in for the ActiveX StatusBar control (AxComctlLib.AxStatusBar): a strip along the form
' that shows SimpleText.
Imports System.ComponentModel

Namespace AxComctlLib
    Public Class AxStatusBar
        Inherits StatusBar
        Implements ISupportInitialize

        Public Property OcxState As AxHost.State

        Public Property SimpleText As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
