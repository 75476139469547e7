' Stand-in for the ActiveX UpDown control (AxComCtl2.AxUpDown): a pair of arrow buttons holding a
' Value between Min and Max. An arrow raises UpClick or DownClick and steps Value; a new Value
' raises Change. The designed range and buddy lived in the control's OcxState, which is not here,
' so the range starts as wide as a Short's and the forms set them where their Designer sets the
' control up.
Imports System.ComponentModel

Namespace AxComCtl2
    Public Class AxUpDown
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly UpButton As New ArrowButton With {.Text = "▲", .Dock = DockStyle.Top}
        Private ReadOnly DownButton As New ArrowButton With {.Text = "▼", .Dock = DockStyle.Bottom}
        Private mValue As Integer
        Private mBuddy As Control

        Public Event Change As EventHandler
        Public Event UpClick As EventHandler
        Public Event DownClick As EventHandler

        Public Property Min As Integer = 0
        Public Property Max As Integer = Short.MaxValue
        Public Property OcxState As AxHost.State

        ''' <summary>An arrow takes no focus, as the control's did: the forms step the control that has it.</summary>
        Private Class ArrowButton
            Inherits Button
            Public Sub New()
                SetStyle(ControlStyles.Selectable, False)
            End Sub
        End Class

        Public Sub New()
            SetStyle(ControlStyles.Selectable, False)
            Controls.Add(UpButton)
            Controls.Add(DownButton)
            AddHandler UpButton.Click, Sub() StepBy(1)
            AddHandler DownButton.Click, Sub() StepBy(-1)
        End Sub

        ''' <summary>The buddy box, kept in step both ways: a new Value is written into its text, and a
        ''' number typed or set there within Min to Max becomes Value, without Change.</summary>
        Public Property BuddyControl As Control
            Get
                Return mBuddy
            End Get
            Set(ByVal buddy As Control)
                If mBuddy IsNot Nothing Then RemoveHandler mBuddy.TextChanged, AddressOf BuddyTextChanged
                mBuddy = buddy
                AddHandler mBuddy.TextChanged, AddressOf BuddyTextChanged
                BuddyTextChanged(mBuddy, EventArgs.Empty)
            End Set
        End Property

        Private Sub BuddyTextChanged(ByVal sender As Object, ByVal e As EventArgs)
            Dim number As Integer
            If Integer.TryParse(mBuddy.Text, number) AndAlso number >= Min AndAlso number <= Max Then mValue = number
        End Sub

        ''' <summary>A value outside Min to Max is refused with error 380, as the control did.</summary>
        Public Property Value As Integer
            Get
                Return mValue
            End Get
            Set(ByVal newValue As Integer)
                If newValue < Min OrElse newValue > Max Then Err.Raise(380, "UpDown", "Invalid property value")
                If newValue = mValue Then Exit Property
                mValue = newValue
                If mBuddy IsNot Nothing Then mBuddy.Text = CStr(newValue)
                RaiseEvent Change(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>What a click on an arrow does: the click event, then one step within the range.</summary>
        Public Sub StepBy(ByVal direction As Integer)
            If direction > 0 Then
                RaiseEvent UpClick(Me, EventArgs.Empty)
                If mValue < Max Then Value = mValue + 1
            Else
                RaiseEvent DownClick(Me, EventArgs.Empty)
                If mValue > Min Then Value = mValue - 1
            End If
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            UpButton.Height = Height \ 2
            DownButton.Height = Height - Height \ 2
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
