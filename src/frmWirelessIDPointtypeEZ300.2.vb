' A Windows Forms dialog that keeps one shared instance, created on demand through DefInstance,
' and fills its point-type combo box with localized strings in a fixed order.
Option Strict Off
Option Explicit On

Friend Class frmWirelessIDPointtypeEZ300
    Inherits System.Windows.Forms.Form

    Private Shared m_vb6FormDefInstance As frmWirelessIDPointtypeEZ300
    Private Shared m_InitializingDefInstance As Boolean

    Private Const Min As Double = 1
    ''' <summary>
    ''' Max equals 2^48 − 1.
    ''' </summary>
    Private Const Max As Double = 281474976710655.0#

    Private m_iStatus As Short

    Private m_iType As Object

    Private m_SecurityLevels As Collection

    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf frmWirelessIDPointtypeEZ300_Load
        AddHandler btnCancel.Click, AddressOf btnCancel_Click
        AddHandler btnOk.Click, AddressOf btnOk_Click
    End Sub

    Public Shared Property DefInstance() As frmWirelessIDPointtypeEZ300
        Get
            ' A new form is created when none exists or the last one was disposed, so closed forms
            ' are never handed out.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' The flag is true only while this getter runs the constructor.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmWirelessIDPointtypeEZ300()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmWirelessIDPointtypeEZ300)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Public Sub InitTypes()
        With cmbPointtype
            ' Clearing first keeps repeated calls from duplicating entries.
            .Items.Clear()
            ' Combo indices follow the Add order, so index 4 shows string 10948.
            .Items.Add(GetMultiString(10943))
            .Items.Add(GetMultiString(10944))
            .Items.Add(GetMultiString(10945))
            .Items.Add(GetMultiString(10946))
            .Items.Add(GetMultiString(10948))
            .Items.Add(GetMultiString(10949))
            .Items.Add(GetMultiString(10950))
            .Items.Add(GetMultiString(10951))
            .Items.Add(GetMultiString(10952))
            .Items.Add(GetMultiString(10953))
            .Items.Add(GetMultiString(10954))
            .Items.Add(GetMultiString(10955))
        End With
    End Sub

End Class
