' Builds a point-type selection dialog with OK and cancel buttons, and keeps a shared default
' instance of it. DefInstance creates the form when there is none or when the previous one was
' disposed. The constructor attaches the Load and button handlers after the designer controls
' exist. InitTypes fills the combo box from a fixed run of numbered strings fetched through
' GetMultiString. VBLM_SetProperties sets the button, window, frame and label captions from
' numbered strings in the same way.
Option Strict Off
Option Explicit On
Partial Friend Class frmPointtypesEZ300

    Public Sub New()
        MyBase.New()
        ' The default is taken only if none exists yet, either while DefInstance is building the
        ' form or when this type is the entry point's type.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The handlers can only be wired after InitializeComponent has created the controls.
        AddHandler Me.Load, AddressOf frmPointtypesEZ300_Load
        AddHandler cmdcancel.Click, AddressOf cmdcancel_Click
        AddHandler cmdOK.Click, AddressOf cmdOK_Click
    End Sub

    Public Shared Property DefInstance() As frmPointtypesEZ300
        Get
            ' The same form is returned on each call until it is disposed, and then a new one is
            ' created.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmPointtypesEZ300()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmPointtypesEZ300)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' The list is cleared first, so repeated calls do not add duplicate entries. The 14 strings
    ''' are added in ascending order, so list index i holds string 10942 + i. For example, index 3
    ''' holds string 10945.
    ''' </summary>
    Public Sub InitTypes()
        With cmbPointtype
            .Items.Clear()
            .Items.Add((GetMultiString(10942)))
            .Items.Add((GetMultiString(10943)))
            .Items.Add((GetMultiString(10944)))
            .Items.Add((GetMultiString(10945)))
            .Items.Add((GetMultiString(10946)))
            .Items.Add((GetMultiString(10947)))
            .Items.Add((GetMultiString(10948)))
            .Items.Add((GetMultiString(10949)))
            .Items.Add((GetMultiString(10950)))
            .Items.Add((GetMultiString(10951)))
            .Items.Add((GetMultiString(10952)))
            .Items.Add((GetMultiString(10953)))
            .Items.Add((GetMultiString(10954)))
            .Items.Add((GetMultiString(10955)))
        End With
    End Sub

    ''' <summary>
    ''' Every caption comes from GetMultiString by number, so the text shown depends on what that
    ''' lookup returns.
    ''' </summary>
    Private Sub VBLM_SetProperties()
        cmdcancel.Text = GetMultiString(119)
        cmdOK.Text = GetMultiString(101)
        Me.Text = GetMultiString(10961)
        fraPointType.Text = GetMultiString(10958)
        lblPointtype.Text = GetMultiString(10960)
    End Sub
End Class
