' Shows a form for choosing the external power input, with localized captions and a two-entry
' combo box whose chosen index is copied into m_iExternalPowerStatus. DefInstance creates the
' shared form when none is cached or the cached one is disposed. While it does so, the constructor
' registers the new object itself.
Option Strict Off
Option Explicit On

Imports NET_RpsTLB
Imports System.ComponentModel

Partial Public Class frmExternalPower
    Inherits System.Windows.Forms.Form

    Public Shared Property DefInstance() As frmExternalPower
        Get
            ' A disposed form cannot be shown again, so a fresh one replaces it.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmExternalPower()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmExternalPower)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Public Sub InitTypes()
        ' Clearing first keeps repeated calls from adding the two entries twice.
        cmbExternalInput.Items.Clear()

        With cmbExternalInput
            ' The index order matters, because the selected index, 0 or 1, is stored directly as
            ' the status.
            .Items.Insert(0, GetMultiString(10846)) '"Automatic Input"
            .Items.Insert(1, GetMultiString(10847)) '"150 Watt Supply"
        End With
    End Sub

    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' When the entry point is unavailable, the empty Catch leaves no default instance
                ' set.
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly().EntryPoint.DeclaringType Is Me.GetType() Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        AddHandler Me.Load, AddressOf frmExternalPower_Load
        AddHandler cmdcancel.Click, AddressOf cmdcancel_Click
        AddHandler cmdOK.Click, AddressOf cmdOK_Click
    End Sub

#Region "#What happens on form load "
    Private Sub VBLM_SetProperties()
        'This subroutine set the value.
        cmdcancel.Text = GetMultiString(119)
        cmdOK.Text = GetMultiString(101)
        lblExternalPowerRange.Text = GetMultiString(10852)
        Me.Text = GetMultiString(10851)
        fraExternalPower.Text = GetMultiString(10931)
    End Sub
#End Region

    Private Sub cmbExternalInput_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExternalInput.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, so the status can become -1.
        m_iExternalPowerStatus = cmbExternalInput.SelectedIndex
    End Sub
End Class
