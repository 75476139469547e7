' Dialog form where the user picks a function code from a list and enters two digit values.
' Callers can reach it through the shared DefInstance, which rebuilds the form whenever it is
' missing or disposed. On load it restores its last position and sets its status to cancel. It
' saves its position on closing. OK closes the form only after both field checking and value
' capture succeed. While m_bLoading is True, changes to the list and the first digit are ignored.
Option Strict Off
Option Explicit On
Imports System.Runtime.InteropServices

Friend Class frmOutputFuncs6412
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared default instance, returned and lazily rebuilt by DefInstance.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmOutputFuncs6412
    ''' <summary>
    ''' True only while the DefInstance getter runs the constructor, so that new instance registers
    ''' itself as the default.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    Private m_iStatus As Short '-- Holds status of form

    ''' <summary>
    ''' When True, the list selection handler and the first-digit text handler return without
    ''' acting.
    ''' </summary>
    Private m_bLoading As Boolean
    Private m_iDigit1Max As Short
    Private m_iDigit2Max As Short

    Public Sub New()
        MyBase.New()
        ' An instance becomes the default when DefInstance builds it, or when this form type
        ' declares the assembly's entry point. Any exception from that check is swallowed, such as
        ' EntryPoint being Nothing in a library.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
        ' Runs after InitializeComponent, so InitControls finds every control already created.
        Form_Initialize_Renamed()
    End Sub

    Public Shared Property DefInstance() As frmOutputFuncs6412
        Get
            ' A disposed form cannot be shown again, so a closed default instance is replaced with
            ' a new one.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmOutputFuncs6412()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmOutputFuncs6412)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Private Sub Form_Initialize_Renamed()
        InitControls()
    End Sub

    Private Sub Form_Terminate_Renamed()
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        '-- Close the form
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        If CheckFields() Then
            ' If either check returns False, the form stays open so the user can correct the
            ' input.
            If CaptureFieldValue Then
                Me.Close()
            End If
        End If

    End Sub
    Private Sub frmOutputFuncs6412_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '-- Restore form position from last session
        RestoreFormPosition()

        '-- Default to CANCEL
        m_iStatus = vbCancel

    End Sub
    Private Sub frmOutputFuncs6412_FormClosing(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        '-- Save form position
        SaveFormPosition()

    End Sub

    Private Sub lstFunctionCode_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstFunctionCode.SelectedIndexChanged

        If Not m_bLoading Then
            DisplaySelectedDesc()
        End If

    End Sub

    Private Sub txtDigit1_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles txtDigit1.Enter

        '-- Handles behavior when "clicking" into the field
        TextSelect(eventSender)

    End Sub
    Private Sub txtDigit1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDigit1.KeyPress
        ' ValidNumeric receives the key code and may change it. The result is written back to
        ' KeyChar, so the text box receives the adjusted character.
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        '-- Handles behavior when "typing" in the field
        ValidNumeric(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
    End Sub
    Private Sub txtDigit1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDigit1.TextChanged

        If m_bLoading = True Then Exit Sub

        ' Editing the first digit reloads the second digit based on m_iDigit1Max, then checks both
        ' values.
        LoadSecondDigit(m_iDigit1Max)
        ValidateValues(eventSender)
    End Sub
    Private Sub txtDigit2_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles txtDigit2.Enter

        '-- Handles behavior when "clicking" into the field
        TextSelect(eventSender)

    End Sub
    Private Sub txtDigit2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDigit2.KeyPress
        Dim KeyAscii As Integer = Asc(eventArgs.KeyChar)
        '-- Handles behavior when "typing" in the field
        ValidNumeric(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
    End Sub
    Private Sub txtDigit2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDigit2.TextChanged
        ValidateValues(eventSender)
    End Sub
End Class
