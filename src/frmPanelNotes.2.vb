' Builds the notes panel form and keeps one shared default instance of it. The constructor
' attaches the Activated, Load and button click handlers once the designer controls exist.
' DefInstance creates a form on first use, or again after the previous one was disposed. The two
' shared fields cooperate so that a form built through DefInstance registers itself as the
' default.
Option Strict Off
Option Explicit On


Partial Friend Class frmPanelNotes

    ''' <summary>
    ''' Numbering starts at 1, so a value of 0 matches none of the note kinds.
    ''' </summary>
    Public Enum eNoteTypes
        eZoneNote = 1
        eNoteAccount = 2
        eNoteSystem = 3
    End Enum

    Public Sub New()
        MyBase.New()
        ' Only the first constructed form can become the default, and later instances leave it as
        ' it is.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' Any exception while reading the entry point is swallowed, so construction still
                ' finishes.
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
        ' Handlers are added after InitializeComponent because the controls must exist before they
        ' can be wired.
        AddHandler Me.Activated, AddressOf frmPanelNotes_Activated
        AddHandler Me.Load, AddressOf frmPanelNotes_Load
        AddHandler cmdAddNote.Click, AddressOf cmdAddNote_Click
        AddHandler cmdDateTime.Click, AddressOf cmdDateTime_Click
        AddHandler cmdOK.Click, AddressOf cmdOK_Click
        AddHandler cmdCancel.Click, AddressOf cmdCancel_Click
    End Sub

    Public Shared Property DefInstance() As frmPanelNotes
        Get
            ' A disposed default, such as one from a closed form, is replaced by a new form.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' While this flag is set, the constructor stores the new object as the default
                ' itself.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmPanelNotes()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmPanelNotes)
            m_vb6FormDefInstance = Value
        End Set
    End Property

End Class
