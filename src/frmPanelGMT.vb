' Runs a modal dialog for a panel's offset from GMT in hours and minutes, plus flags for whether
' the panel is behind and whether it uses daylight saving. Display saves the starting hours and
' minutes, fills the controls through InitDisplay, and hides or disables them according to the
' security levels. It then shows the form modally. The OK and Cancel handlers record a status and
' hide the form, and Display copies the edited values back only after OK. The text handlers check
' typed digits with IsNumber, undo bad input using the saved values and copy good input into the
' up-down controls.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmPanelGMT
	Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmPanelGMT
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' If no instance exists, or the previous one was disposed, a new form is created, so callers
	''' never get a disposed instance.
	''' </summary>
	Public Shared Property DefInstance() As frmPanelGMT
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmPanelGMT()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmPanelGMT)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	Private m_Hrs As Short
	Private m_Mins As Short
	Private m_iStatus As Short
	Private m_SecurityLevels As Collection
	Public Function Display(ByRef Hrs As Object, ByRef Mins As Object, ByRef IsPanelBehind As Object, ByRef PanelDayLightSaving As Object, ByRef SecurityLevels As Object) As Integer
		On Error GoTo ErrorHandler
		Dim i As Short
		Dim l As NET_RpsTLB.ISecurity
		m_SecurityLevels = SecurityLevels
		m_Hrs = Hrs
		m_Mins = Mins
		Call InitDisplay(Hrs, Mins, IsPanelBehind, PanelDayLightSaving)
		' Every entry's ViewLevel and EditLevel is compared with the entry keyed "AuthorityLevel".
		' If any entry needs more than that entry grants, all four controls are hidden or
		' disabled, and nothing in this loop restores them.
		For i = 1 To m_SecurityLevels.Count
			l = m_SecurityLevels.Item(i)
			If (m_SecurityLevels.Item("AuthorityLevel").ViewLevel < l.ViewLevel) Then
				udHrsfromGMT.Visible = False
				udMinfromGMT.Visible = False
				chkPanelTime.Visible = False
				chkPanelDayLightSaving.Visible = False
			End If
			If (m_SecurityLevels.Item("AuthorityLevel").EditLevel < l.EditLevel) Then
				udHrsfromGMT.Enabled = False
				udMinfromGMT.Enabled = False
				chkPanelTime.Enabled = False
				chkPanelDayLightSaving.Enabled = False
			End If
		Next i
		Me.ShowDialog()
		' Only OK sets the status to 1, and any other status makes Display return 1 without
		' touching the caller's arguments.
		If (m_iStatus = 1) Then
			Hrs = udHrsfromGMT.Value
			Mins = udMinfromGMT.Value
			IsPanelBehind = chkPanelTime.CheckState
			PanelDayLightSaving = chkPanelDayLightSaving.CheckState
			Display = 0
		Else
			Display = 1
		End If
ExitHandler:
		' The success path and the error path both end here, and errors raised while closing are
		' ignored.
		On Error Resume Next
		Me.Close()
		Exit Function
ErrorHandler:
		' On failure the caller gets the error number rather than 0 or 1.
		Display = Err.Number
		Resume ExitHandler
		Resume
	End Function
	
	Private Sub InitDisplay(ByRef Hrs As Object, ByRef Mins As Object, ByRef IsPanelBehind As Object, ByRef PanelDayLightSaving As Object)
		txthrsfromGMT.Text = Hrs
		txtminfromGMT.Text = Mins
		If (IsPanelBehind = 0) Then
			chkPanelTime.CheckState = System.Windows.Forms.CheckState.Unchecked
		Else
			chkPanelTime.CheckState = System.Windows.Forms.CheckState.Checked
		End If

		If (PanelDayLightSaving = 0) Then
			chkPanelDayLightSaving.CheckState = System.Windows.Forms.CheckState.Unchecked
		Else
			chkPanelDayLightSaving.CheckState = System.Windows.Forms.CheckState.Checked
		End If
		Dim i As Short
	End Sub
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		m_iStatus = 2
		Me.Hide()
	End Sub
	
	Private Sub cmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		m_iStatus = 1
		Me.Hide()
	End Sub
	
	Private Sub frmPanelGMT_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Centres the form on the primary screen and changes only its position. For example, with
		' a screen 1920 wide and a form 400 wide, X is (1920 - 400) / 2 = 760.
		Me.SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, System.Windows.Forms.BoundsSpecified.X Or System.Windows.Forms.BoundsSpecified.Y)
	End Sub
	
	Private Sub txthrsfromGMT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txthrsfromGMT.TextChanged
		Static bSetTo As Boolean

		' An empty box is allowed while typing and leaves the up-down unchanged.
		If (txthrsfromGMT.Text = "") Then
			Exit Sub
		End If

		If (Not IsNumber(txthrsfromGMT.Text)) Then
			' Writing the saved value fires TextChanged again. The static flag stops that nested
			' call from pushing the value into the up-down, and the caret is moved to the end of
			' the text.
			bSetTo = True
			txthrsfromGMT.Text = CStr(m_Hrs)
			txthrsfromGMT.SelectionStart = Len(txthrsfromGMT.Text)
			bSetTo = False
			Beep()
		Else
			If (Not bSetTo) Then
				' An hour above 12 falls back to the saved value. For example, typing 13 when the
				' saved hours are 5 shows 5 again and sets the up-down to 5.
				If (CShort(txthrsfromGMT.Text) > 12) Then
					txthrsfromGMT.Text = CStr(m_Hrs)
				End If
				udHrsfromGMT.Value = CShort(txthrsfromGMT.Text)
			End If
		End If
	End Sub
	
	Private Sub txtminfromGMT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtminfromGMT.TextChanged
		Static bSetTo As Boolean

		If (txtminfromGMT.Text = "") Then
			Exit Sub
		End If

		If (Not IsNumber(txtminfromGMT.Text)) Then
			bSetTo = True
			txtminfromGMT.Text = CStr(m_Mins)
			txtminfromGMT.SelectionStart = Len(txtminfromGMT.Text)
			bSetTo = False
			Beep()
		Else
			If (Not bSetTo) Then
				If (CShort(txtminfromGMT.Text) > 59) Then
					txtminfromGMT.Text = CStr(m_Mins)
				End If

				' At 12 hours the minutes are forced to 0, whatever was typed.
				If (udHrsfromGMT.Value = 12) Then
					udMinfromGMT.Value = 0
				Else
					udMinfromGMT.Value = CShort(txtminfromGMT.Text)
				End If
			End If
		End If
	End Sub
	
	''' <summary>
	''' Only the characters 0 to 9 pass, so signs, spaces and decimal points fail, and an empty
	''' string passes when no bounds are given. A bound of -1 means that bound is not checked.
	''' </summary>
	Public Function IsNumber(ByRef szNumber As String, Optional ByRef lMinValue As Integer = -1, Optional ByRef lMaxValue As Integer = -1) As Boolean
		On Error Resume Next
		Dim si As Short
		Dim j As Short
		Dim bValid As Boolean
		For si = 1 To Len(szNumber)
			bValid = False
			For j = 0 To 9
				If (Mid(szNumber, si, 1) = CStr(j)) Then
					bValid = True
					Exit For
				End If
			Next j
			If (Not bValid) Then
				Return False
			End If
		Next si
		If (Not lMinValue = -1) Then
			If (CInt(szNumber) < lMinValue) Then
				Return False
			End If
		End If
		If (Not lMaxValue = -1) Then
			If (CInt(szNumber) > lMaxValue) Then
				Return False
			End If
		End If
		Return True
	End Function
	
	Private Sub udHrsfromGMT_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles udHrsfromGMT.Change
		' Reaching 12 hours zeroes the minutes and locks them, and any other hour unlocks them.
		If (udHrsfromGMT.Value = 12) Then
			udMinfromGMT.Value = 0
			udMinfromGMT.Enabled = False
		Else
			udMinfromGMT.Enabled = True
		End If
	End Sub
End Class
