Partial Friend Class frmZoneFuncs8112
    '**********************************************************************************
    ' Module....: frmZoneFuncs8112 (Zone Functions Custom Dialog)
    '                                  (Panel Types 8112)
    '
    ' Purpose: Provides input-validation and GUI for 4-digit
    '          Zone Function codes.
    '**********************************************************************************

    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            ' Set only while DefInstance builds a new form, so that form becomes the default
            ' instance.
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' EntryPoint is Nothing when the assembly has no entry method, so this check can
                ' throw; the error is ignored and no default is set.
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
        Form_Initialize_Renamed()
        ' Handlers are attached only after InitializeComponent, because the button and combo array
        ' fields are Nothing until then.
        AddHandler Me.Load, AddressOf frmZoneFuncs8112_Load
        AddHandler cmdCancel.Click, AddressOf cmdCancel_Click
        AddHandler cmdOK.Click, AddressOf cmdOK_Click
        AddHandler cmbDigit.SelectedIndexChanged, AddressOf cmbDigit_SelectedIndexChanged
    End Sub

    Public Shared Property DefInstance() As frmZoneFuncs8112
        Get
            ' A disposed form cannot be shown again, so a fresh one replaces it.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmZoneFuncs8112()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmZoneFuncs8112)
            m_vb6FormDefInstance = Value
        End Set
    End Property
End Class
