' Modal dialog that lets the user pick a point type from a localized list and returns the choice
' through a ByRef argument. Display fills the list, preselects the passed option, shows the form
' modally, and then reads the status field that the OK or Cancel handler set before hiding the
' form. The shared DefInstance property creates a default instance on first use.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmPointtypesEZ300
    Inherits System.Windows.Forms.Form

    Private Shared m_vb6FormDefInstance As frmPointtypesEZ300
    Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Display sets this to 0 before showing the form, OK sets it to 1 and Cancel to 2. Closing the
	''' window any other way leaves it at 0, so Display returns 1.
	''' </summary>
	Private m_iStatus As Short 'Integer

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
        InitializeComponent()
    End Sub

    Public Shared Property DefInstance() As frmPointtypesEZ300
        Get
            ' A disposed default instance is replaced, so callers never get back a closed form.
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
	
	Public Function Display(ByRef iOption As Short) As Integer
		
        On Error GoTo errDisplay

		Dim nReturn As Integer
        Display = 1
        nReturn = InitApplicationVariables()
        ' A nonzero result is raised as an error, so errDisplay returns that number and the list
        ' is never filled.
        If nReturn Then Err.Raise(nReturn)
		
		InitTypes()
		
		' Option numbers skip 10. Options 0 to 9 select the same index, and options 11 to 14
		' select indexes 10 to 13. For example, option 12 selects index 11.
		If iOption < 10 Then
			Me.cmbPointtype.SelectedIndex = iOption
		Else
			Me.cmbPointtype.SelectedIndex = iOption - 1
		End If
		
		m_iStatus = 0
		Me.ShowDialog()
		
        If m_iStatus = 1 Then

			' This reverses the mapping above, so index 13 writes back option 14. iOption is only
			' changed when OK was pressed.
			If Me.cmbPointtype.SelectedIndex < 10 Then
				iOption = Me.cmbPointtype.SelectedIndex
			Else
				iOption = Me.cmbPointtype.SelectedIndex + 1
			End If
			
            Display = 0
        Else
            Display = 1
        End If
		
exitDisplay:
        On Error Resume Next
        Exit Function

errDisplay: 
        Display = Err.Number
        Resume exitDisplay
        Resume
	End Function

    Sub InitTypes()
        With Me.cmbPointtype
            .Items.Clear()

            ' The fourteen items take indexes 0 to 13 in this order, which the option mapping in
            ' Display relies on.
            .Items.Add(GetMultiString(10942))
            .Items.Add(GetMultiString(10943))
            .Items.Add(GetMultiString(10944))
            .Items.Add(GetMultiString(10945))
            .Items.Add(GetMultiString(10946))
            .Items.Add(GetMultiString(10947))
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

	Private Sub frmPointtypesEZ300_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		On Error Resume Next
		VBLM_SetProperties()
		' This centers the form on the primary screen. Only X and Y are applied, so the size stays
		' the same.
		Me.SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, System.Windows.Forms.BoundsSpecified.X Or System.Windows.Forms.BoundsSpecified.Y)
	End Sub
	
	
	Private Sub VBLM_SetProperties()
        cmdcancel.Text = GetMultiString(119)
        cmdOK.Text = GetMultiString(101)
        Me.Text = GetMultiString(10961)

        fraPointType.Text = GetMultiString(10958)

        lblPointtype.Text = GetMultiString(10960)
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		On Error Resume Next
		m_iStatus = 1
		' Hiding the form ends ShowDialog, which lets Display go on to read the status.
		Me.Hide()
	End Sub
	
	Private Sub cmdcancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdcancel.Click
		On Error Resume Next
		
		m_iStatus = 2
		Me.Hide()
	End Sub

End Class
