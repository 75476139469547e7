' A modal dialog that lets the user pick a wireless sensor sensitivity option and returns the
' chosen index by reference. Display enables one of two combo boxes based on the type, fills it
' and preselects the passed option. It then hides or disables the controls according to the
' security levels and shows the form modally. The OK and Cancel handlers record a status and hide
' the form, which hands control back to Display. Display then writes the selection back only on OK
' and closes the form.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports NET_RpsTLB

Friend Partial Class frmWirelessSensorSensitivity
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Stays 0 if the form is closed any other way, so Display then returns 1 as if canceled.
	''' </summary>
	Private m_iStatus As Short '1=ok,2=canceled
	Private m_SecurityLevels As Collection

	''' <summary>
	''' Returns 0 on OK, 1 otherwise, or the error number if a step fails.
	''' </summary>
	Public Function Display(ByRef vType As Short, ByRef vOption As Object, ByRef SecurityLevels As Object) As Integer
		On Error GoTo ErrorHandler
		m_SecurityLevels = SecurityLevels

		If vType = 1 Then
			cmbType1.Enabled = True
			cmbType2.Enabled = False
			' The list must be filled first, because an out-of-range SelectedIndex raises an error
			' and jumps to the handler.
			InitTypes1()
			'UPGRADE_WARNING: Couldn't resolve default property of object vOption. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			cmbType1.SelectedIndex = CShort(vOption)
		Else
			cmbType1.Enabled = False
			cmbType2.Enabled = True
			InitTypes2()
			'UPGRADE_WARNING: Couldn't resolve default property of object vOption. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			cmbType2.SelectedIndex = CShort(vOption)
		End If
		
		Dim i As Short
		Dim SecurityLevel As ISecurity
		' Every entry, including "AuthorityLevel" itself, is compared with that entry; one higher
		' level is enough to hide or disable the controls, and no later entry restores them.
		For i = 1 To m_SecurityLevels.Count
			SecurityLevel = m_SecurityLevels.Item(i)
			If (m_SecurityLevels.Item("AuthorityLevel").ViewLevel < SecurityLevel.ViewLevel) Then
				lblOptions.Visible = False
				cmbType1.Visible = False
				cmbType2.Visible = False
			End If
			If (m_SecurityLevels.Item("AuthorityLevel").EditLevel < SecurityLevel.EditLevel) Then
				lblOptions.Enabled = False
				cmbType1.Enabled = False
				cmbType2.Enabled = False
			End If
		Next i
		
		' Blocks until a button handler hides the form.
		Me.ShowDialog()
		
		If m_iStatus = 1 Then
			If vType = 1 Then
				'UPGRADE_WARNING: Couldn't resolve default property of object vOption. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				vOption = cmbType1.SelectedIndex
			Else
				'UPGRADE_WARNING: Couldn't resolve default property of object vOption. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				vOption = cmbType2.SelectedIndex
			End If
			Display = 0
		Else
			Display = 1
		End If
		
DisplayExit: 
		' Runs on both the normal and the error path and clears the shared globals too.
		On Error Resume Next
		SecurityLevel = Nothing
		m_SecurityLevels = Nothing
		gDbObj = Nothing
		gErrObj = Nothing
		gString = Nothing
		
		Me.Close()
		
		Exit Function
ErrorHandler: 
		Display = Err.Number
		Resume DisplayExit
	End Function

	
	Private Sub InitTypes1()
		On Error Resume Next
		With cmbType1
			' Index 0 is Low and 1 is High, so the type 1 option must be 0 or 1.
			.Items.Insert(0, "Low")
			.Items.Add("High")
		End With
	End Sub

	Private Sub InitTypes2()
		On Error Resume Next
		With cmbType2
			' Fourteen entries, so the type 2 option must be 0 to 13.
			.Items.Insert(0, GetMultiString(1248))
			.Items.Insert(1, GetMultiString(1249))
			.Items.Insert(2, GetMultiString(1214))
			.Items.Insert(3, GetMultiString(1250))
			.Items.Insert(4, GetMultiString(1216))
			.Items.Insert(5, GetMultiString(1217))
			.Items.Insert(6, GetMultiString(1218))
			.Items.Insert(7, GetMultiString(1219))
			.Items.Insert(8, GetMultiString(1220))
			.Items.Insert(9, GetMultiString(1221))
			.Items.Insert(10, GetMultiString(1251))
			.Items.Insert(11, GetMultiString(1252))
			.Items.Insert(12, GetMultiString(1253))
			.Items.Insert(13, GetMultiString(1915))
		End With
	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdCancel.Click
		On Error Resume Next
		
		m_iStatus = 2
		' Hide rather than Close lets ShowDialog return while the combo selections stay readable.
		Me.Hide()
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOK.Click
		On Error Resume Next
		
		m_iStatus = 1
		Me.Hide()
	End Sub

	Private Sub frmWirelessSensorSensitivity_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		On Error Resume Next
		
		VBLM_SetProperties()
		' Centres the form on the primary screen; for example, a 1920-pixel screen and a 400-pixel
		' form give a left edge of 760.
		Me.SetBounds(CInt(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2)), CInt(VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2)), 0, 0, System.Windows.Forms.BoundsSpecified.Location)
	End Sub
	
	Private Sub VBLM_SetProperties()
		On Error Resume Next
		
		Me.Text = "Wireless  Sensor Sensitivity"
		CmdOK.Text = "&OK"
		CmdCancel.Text = "&Cancel"
		
		lblOptions.Text = "Options:"
		
		On Error GoTo 0
	End Sub
End Class
