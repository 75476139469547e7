' Shows a modal dialog of option buttons and hands the chosen index back through the caller's
' ByRef argument. Display preselects the caller's option and hides the options frame when security
' rules require it. It then blocks in ShowDialog. The button handlers record the outcome in
' m_iStatus and hide the form. The option handler tracks the checked index in m_iOutput, and
' Display reads both fields once ShowDialog returns.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmReportroutingez
	Inherits System.Windows.Forms.Form
	
	'
	' REPORT ROUTING DIALOG
	'
	Private Shared m_vb6FormDefInstance As frmReportroutingez
	''' <summary>
	''' Set only while DefInstance builds a new form, so the constructor stores that form as the
	''' shared default.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Stays 0 until a button is pressed: 1 means OK and 2 means Cancel.
	''' </summary>
	Private m_iStatus As Short
	Private m_iOutput As Short
	Private m_SecurityLevels As Collection
	
	Public Sub New()
		MyBase.New()
		' Outside DefInstance, a form becomes the default only if it is the entry point's
		' declaring type. Any failure of that check is ignored.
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
	End Sub
	
	Public Shared Property DefInstance() As frmReportroutingez
		Get
			' A disposed default is replaced on demand, so callers always get a usable form.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmReportroutingez()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmReportroutingez)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	Public Function Display(ByRef vOption As Object, ByRef SecurityLevels As Object) As Integer
		On Error GoTo PROC_ERR
		
		Dim oSecurity As NET_RpsTLB.ISecurity
		Dim index As Short
		
        m_SecurityLevels = CType(SecurityLevels, Collection)
		
		' Checking the button fires CheckedChanged, which sets m_iOutput. Pressing OK without
		' changing anything therefore returns the original option.
		optOption(vOption).Checked = True
		
		For index = 1 To m_SecurityLevels.Count
			oSecurity = m_SecurityLevels.Item(index)
			' The item keyed "AuthorityLevel" is compared with every item, itself included, so it
			' never hides anything. For example, an authority ViewLevel of 2 against an Options
			' item needing 3 hides Frame1.
			If m_SecurityLevels.Item("AuthorityLevel").ViewLevel < oSecurity.ViewLevel Then
				Select Case oSecurity.PropertyName
					Case "Options"
						Frame1.Visible = False
				End Select
			End If
			If m_SecurityLevels.Item("AuthorityLevel").EditLevel < oSecurity.EditLevel Then
				Select Case oSecurity.PropertyName
					Case "Options"
						Frame1.Visible = False
				End Select
			End If
		Next index
		Me.ShowDialog()
		
		' Closing the window with neither button leaves m_iStatus at 0, so Display returns 1, the
		' same as Cancel.
		If m_iStatus = 1 Then
			vOption = m_iOutput
			Display = 0
		Else
			Display = 1
		End If
		
PROC_EXIT: 
		On Error Resume Next
		oSecurity = Nothing
		m_SecurityLevels = Nothing
		' These shared globals are cleared on every exit path, including after an error.
		gDbObj = Nothing
		gErrObj = Nothing
		gString = Nothing
        Me.Close()
		Exit Function
		
PROC_ERR: 
        Display = Err().Number
        Resume PROC_EXIT
        Resume
	End Function
	
	Private Sub optOption_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optOption.CheckedChanged
		If eventSender.Checked Then
			' The index passed in vOption must match a button in optOption, or the earlier
			' selection fails.
			Dim Index As Short = optOption.GetIndex(eventSender)
			On Error Resume Next
			m_iOutput = Index
		End If
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		On Error Resume Next
		m_iStatus = 1 'OK was pressed
		Me.Hide()
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		On Error Resume Next
		m_iStatus = 2 'Cancel was pressed
		Me.Hide()
	End Sub
	
	Private Sub frmReportroutingez_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        VBLM_SetProperties()
		' Centres the form on the primary screen. For example, a 1920-pixel-wide screen and a
		' 400-pixel-wide form give X = (1920 − 400) / 2 = 760.
		Me.SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)
	End Sub
	
	Private Sub VBLM_SetProperties()
		On Error Resume Next
        ' Captions come from numbered multilingual strings. Errors are suppressed, so a failed
        ' lookup leaves that caption unchanged.
        Me.Text = GetMultiString(10561)
        cmdOK.Text = GetMultiString(101)
        cmdCancel.Text = GetMultiString(119)
        Frame1.Text = GetMultiString(1242)
        optOption(2).Text = GetMultiString(10563)
        optOption(3).Text = GetMultiString(10564)
        optOption(1).Text = GetMultiString(10562)
        optOption(0).Text = GetMultiString(10565)
		On Error GoTo 0
	End Sub
End Class
