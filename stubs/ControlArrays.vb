' Stand-in for the control arrays of Microsoft.VisualBasic.Compatibility.VB6 (LabelArray,
' ComboBoxArray, CheckBoxArray, RadioButtonArray): controls kept by index, whose events the array
' raises again with the control as sender, so one handler serves them all.
Imports System.ComponentModel

Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public MustInherit Class BaseControlArray(Of T As Control)
        Inherits Component
        Implements ISupportInitialize, IEnumerable

        Private ReadOnly Controls As New SortedDictionary(Of Short, T)

        Protected Sub New(ByVal Container As IContainer)
            If Container IsNot Nothing Then Container.Add(Me)
        End Sub

        Public Sub SetIndex(ByVal o As T, ByVal Index As Short)
            Controls(Index) = o
            HookEvents(o)
        End Sub

        Public Function GetIndex(ByVal o As T) As Short
            For Each pair In Controls
                If pair.Value Is o Then Return pair.Key
            Next
            Return -1
        End Function

        Default Public ReadOnly Property Item(ByVal Index As Short) As T
            Get
                Return Controls(Index)
            End Get
        End Property

        Public ReadOnly Property Count As Short
            Get
                Return CShort(Controls.Count)
            End Get
        End Property

        Public Function LBound() As Short
            Return Controls.Keys.Min()
        End Function

        Public Function UBound() As Short
            Return Controls.Keys.Max()
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Controls.Values.GetEnumerator()
        End Function

        Protected MustOverride Sub HookEvents(ByVal o As T)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LabelArray
        Inherits BaseControlArray(Of Label)

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        ''' <summary>
        ''' This stub hooks no events, so this LabelArray raises none, unlike the library's
        ''' LabelArray, which raises Click and the other label events for every label it holds.
        ''' </summary>
        Protected Overrides Sub HookEvents(ByVal o As Label)
        End Sub
    End Class

    Public Class ComboBoxArray
        Inherits BaseControlArray(Of ComboBox)
        Public Event SelectedIndexChanged As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub HookEvents(ByVal o As ComboBox)
            ' Only SelectedIndexChanged is passed on here; the library's ComboBoxArray also raises
            ' the combo box's other events, such as Click and TextChanged.
            AddHandler o.SelectedIndexChanged, Sub(sender, e) RaiseEvent SelectedIndexChanged(sender, e)
        End Sub
    End Class

    Public Class CheckBoxArray
        Inherits BaseControlArray(Of CheckBox)
        Public Event CheckStateChanged As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub HookEvents(ByVal o As CheckBox)
            AddHandler o.CheckStateChanged, Sub(sender, e) RaiseEvent CheckStateChanged(sender, e)
        End Sub
    End Class

    Public Class RadioButtonArray
        Inherits BaseControlArray(Of RadioButton)
        Public Event CheckedChanged As EventHandler

        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub

        Protected Overrides Sub HookEvents(ByVal o As RadioButton)
            AddHandler o.CheckedChanged, Sub(sender, e) RaiseEvent CheckedChanged(sender, e)
        End Sub
    End Class
End Namespace
