' Shows a modal dialog in which the user picks one of two localized entries for the external
' input. Display fills the list and preselects the entry whose index is passed in `res`. It then
' blocks on ShowDialog until OK or Cancel records a status and hides the form. On OK, Display
' writes the chosen index back into `res` and returns 0; otherwise it returns 1, or the error
' number if something fails.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class frmExternalPower
	Inherits System.Windows.Forms.Form

    Private Shared m_vb6FormDefInstance As frmExternalPower
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' 0 while the dialog is open, 1 after OK, 2 after Cancel; Display reads it once ShowDialog
    ''' returns.
    ''' </summary>
    Private m_iStatus As Short
    Private m_iExternalPowerStatus As Short

    ''' <summary>
    ''' Creates a new form when none exists or the previous one was disposed, so callers never
    ''' receive a disposed form; the flag set around construction tells New to register itself as
    ''' the shared instance.
    ''' </summary>
    Public Shared Property DefInstance() As frmExternalPower
        Get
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

	Public Function Display(ByRef vType As Short, ByRef res As Object) As Integer
		On Error GoTo DisplayError

        Dim lRetVal As Integer
        lRetVal = InitApplicationVariables()

        ' A nonzero setup result is raised so it jumps to DisplayError and becomes Display's
        ' return value.
        If (lRetVal) Then
            Err.Raise(lRetVal)
        End If


		' initialize the types list
		Call InitTypes()

        ' InitTypes inserts only indexes 0 and 1, so any other `res` value raises an error and
        ' Display returns that error number.
        cmbExternalInput.SelectedIndex = CShort(res)
        m_iStatus = 0
        Me.ShowDialog()

        ' Closing the window another way leaves the status at 0, which returns 1 just as Cancel
        ' does.
        If (m_iStatus = 1) Then
            res = cmbExternalInput.SelectedIndex
            Display = 0
        Else

            Display = 1
        End If
		Exit Function

DisplayError: 
		Display = Err.Number
		Exit Function
		Resume 
	End Function
	
	Public Sub InitTypes()
        cmbExternalInput.Items.Clear()
        With cmbExternalInput
            .Items.Insert(0, GetMultiString(10846))
            .Items.Insert(1, GetMultiString(10847))
        End With
    End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		On Error Resume Next
		m_iStatus = 1
		Me.Hide()
	End Sub
	
	Private Sub cmdcancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdcancel.Click
		On Error Resume Next
		m_iStatus = 2
		Me.Hide()
    End Sub

    Public Sub New()
        MyBase.New()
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
    End Sub
    Private Sub frmExternalPower_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Call VBLM_SetProperties()
        ' Centers the form on the primary screen by taking half the difference of the screen and
        ' form sizes; only X and Y are applied, so the form keeps its size.
        Me.SetBounds(CInt(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2)), CInt(VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2)), 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)

    End Sub
    Private Sub VBLM_SetProperties()
        Me.cmdcancel.Text = GetMultiString(119)
        Me.cmdOK.Text = GetMultiString(101)
        Me.lblExternalPowerRange.Text = GetMultiString(10852)
        Me.Text = GetMultiString(10851)
        Me.fraExternalPower.Text = GetMultiString(10931)
    End Sub
    Private Sub cmbExternalInput_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExternalInput.SelectedIndexChanged
        ' Keeps a Short copy of the current list index each time the selection changes, including
        ' the preselection set by Display.
        m_iExternalPowerStatus = CShort(cmbExternalInput.SelectedIndex)
    End Sub
End Class
