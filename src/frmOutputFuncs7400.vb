' A modal dialog for editing one output function: its type, an option, and two "follows zone"
' numbers. Display converts the caller's type code to a combo index and fills the combos, which
' makes InitOptions rebuild the option list and lock or unlock the zone boxes. It then loads the
' hex zone values as decimal text, applies the security levels, and shows the form. On OK it
' writes converted values back through its ByRef arguments. m_bAllowUpdate gates the zone
' TextChanged handlers, so code that writes to those boxes saves the flag, clears it, and restores
' it afterwards.
Imports VB = Microsoft.VisualBasic
Friend Class frmOutputFuncs7400
	Inherits System.Windows.Forms.Form
	
	'****************************************************************************
	'*	Output Function Dialog
	'****************************************************************************
	Private m_iStatus As Short
	''' <summary>
	''' Last accepted decimal text of the first zone box, used to restore the box when a keystroke
	''' is rejected.
	''' </summary>
	Private m_vFirstZone As String
	Private m_vSecondZone As String
	''' <summary>
	''' While False, the zone TextChanged handlers ignore changes. It starts False, so programmatic
	''' setup in Display is not validated.
	''' </summary>
	Private m_bAllowUpdate As Boolean
	Private m_SecurityLevels As Collection
	
	''' <summary>
	''' Returns 0 on OK, 1 on cancel, or the error number if an error occurs. The ByRef arguments
	''' are rewritten only on OK.
	''' </summary>
	Public Function Display(ByRef vName As Object, ByRef vType As Object, ByRef vOption As Object, ByRef vFirstZone As Object, ByRef vSecondZone As Object, ByRef SecurityLevels As Object) As Integer
		
		On Error GoTo LocalError
		VBLM_SetProperties()
		
		m_SecurityLevels = SecurityLevels
		
		' Maps the stored type code to a cmbType index: 3 becomes 2, 4 becomes 3, and 5 or above
		' drops by 2, so 6 becomes index 4. The block after ShowDialog applies the reverse
		' mapping.
		If vType = 3 Then
			vType = 2
		ElseIf vType = 4 Then 
			vType = 3
		ElseIf vType > 3 Then
			vType = vType - 2
		End If
		
		InitTypes() 
		' Setting the index raises SelectedIndexChanged, which runs InitOptions. That sets the
		' ReadOnly state tested below, so the zones load only for types that unlock them.
		cmbType.SelectedIndex = CShort(vType)
		cmbOption.SelectedIndex = CShort(vOption)
		If Not txtFirstZone.ReadOnly Then
			' The incoming zone is hex and is shown as decimal; for example "1A" gives Val("&H1A")
			' = 26, so the box reads "26".
			txtFirstZone.Text = Val("&H" & vFirstZone)
			m_vFirstZone = txtFirstZone.Text
		End If
		If Not txtSecondZone.ReadOnly Then
			txtSecondZone.Text = Val("&H" & vSecondZone)
			m_vSecondZone = txtSecondZone.Text
		End If
		
		m_bAllowUpdate = True
		
		Dim oSecurity As NET_RpsTLB.ISecurity
		Dim sCaption As String
		Dim iCtr As Short
		Dim bFirstZoneHidden, bSecondZoneHidden As Boolean
		
		' m_SecurityLevels("AuthorityLevel") holds the user's levels. Any entry whose ViewLevel is
		' higher hides the matching controls, and any entry whose EditLevel is higher disables
		' them.
		For iCtr = 1 To m_SecurityLevels.Count
			oSecurity = m_SecurityLevels.Item(iCtr)
			If m_SecurityLevels("AuthorityLevel").ViewLevel < oSecurity.ViewLevel Then
				Select Case oSecurity.PropertyName
					Case "Output Function"
						lblType.Visible = False
						cmbType.Visible = False
					Case "Options"
						lblOption.Visible = False
						cmbOption.Visible = False
					Case "Follows Zone 1"
						lblFirstZone.Visible = False
						txtFirstZone.Visible = False
						bFirstZoneHidden = True
					Case "Follows Zone 2"
						lblSecondZone.Visible = False
						txtSecondZone.Visible = False
						bSecondZoneHidden = True
				End Select
			End If
			If m_SecurityLevels("AuthorityLevel").EditLevel < oSecurity.EditLevel Then
				Select Case oSecurity.PropertyName
					Case "Output Function"
						lblType.Enabled = False
						cmbType.Enabled = False
					Case "Options"
						lblOption.Enabled = False
						cmbOption.Enabled = False
					Case "Follows Zone 1"
						lblFirstZone.Enabled = False
						txtFirstZone.Enabled = False
					Case "Follows Zone 2"
						lblSecondZone.Enabled = False
						txtSecondZone.Enabled = False
				End Select
			End If
		Next 
		' The zone frame is hidden only when both zones are hidden, and disabled only when both
		' are disabled.
		If bFirstZoneHidden And bSecondZoneHidden Then fraZones.Visible = False
		If Not lblFirstZone.Enabled And Not lblSecondZone.Enabled Then fraZones.Enabled = False
		
		' Replaces the generic caption set by VBLM_SetProperties with one that has ITEM filled in
		' from vName.
		sCaption = GetMultiString(1192)
		
		sCaption = ReplaceVariable(sCaption, "ITEM", vName)
		Me.Text = sCaption
		
		Me.ShowDialog()
		
		If (m_iStatus = 1) Then
			vType = cmbType.SelectedIndex
			vOption = cmbOption.SelectedIndex
			' Converts the decimal text back to hex, for example "26" to "1A". The padding below
			' turns a single digit such as "5" into "05".
			vFirstZone = Hex(Val(txtFirstZone.Text))
			vSecondZone = Hex(Val(txtSecondZone.Text))
			
			' Reverse of the mapping at the top: index 2 becomes 3, index 3 becomes 4, and 4 or
			' above gains 2, so index 4 becomes 6.
			If vType = 2 Then
				vType = 3
			ElseIf vType = 3 Then 
				vType = 4
			ElseIf vType > 2 Then 
				vType = vType + 2
			End If
			
			If Len(vFirstZone) = 1 Then
				vFirstZone = "0" & vFirstZone
			End If
			
			If Len(vSecondZone) = 1 Then
				vSecondZone = "0" & vSecondZone
			End If
			Display = 0
		Else
			Display = 1
		End If

' Runs on every exit path, including errors. It releases the security collection and the global
' objects, then closes the form.
LocalExit: 
		On Error Resume Next
		
		oSecurity = Nothing
		m_SecurityLevels = Nothing
		
		gDbObj = Nothing
		gErrObj = Nothing
		gString = Nothing
		
		Me.Close()
		Exit Function
		
LocalError: 
		Display = Err.Number
		Resume LocalExit
		Resume
	End Function
	
	'****************************************************************************
	'*	Initialize the Type combo box based on the definition of
	'*	the Output_Function regulation.
	'****************************************************************************
	Private Sub InitTypes()
		
		On Error Resume Next
		
		With cmbType
			
			.Items.Insert(0, GetMultiString(1212))
			.Items.Insert(1, GetMultiString(1213))
			.Items.Insert(2, GetMultiString(1352))
			.Items.Insert(3, GetMultiString(1915))
			.Items.Insert(4, GetMultiString(1218))
			.Items.Insert(5, GetMultiString(1219))
			.Items.Insert(6, GetMultiString(1220))
			.Items.Insert(7, GetMultiString(1221))
			.Items.Insert(8, GetMultiString(1353))
			.Items.Insert(9, GetMultiString(1222))
			.Items.Insert(10, GetMultiString(1354))
			.Items.Insert(11, GetMultiString(1355))
			.Items.Insert(12, GetMultiString(1356))
			.Items.Insert(13, GetMultiString(1357))
			
		End With
	End Sub
	
	''' <summary>
	''' Rebuilds the option list for the selected type while keeping the previous option index where
	''' it still fits. Item 0 is always present, and type 3 gets no other items.
	''' </summary>
	Private Sub InitOptions()
		
		On Error Resume Next
		
		Dim iOption As Short
		Dim bAllowUpdate As Boolean
		
		With cmbOption
			
			iOption = .SelectedIndex
			
			.Items.Clear()
			
			.Items.Insert(0, GetMultiString(513)) 'NONE
			
			Select Case cmbType.SelectedIndex
					
				Case 2 ' Contact
					lblOption.Text = GetMultiString(1358)
					.Items.Insert(1, GetMultiString(1359))
					.Items.Insert(2, GetMultiString(1360))
					.Items.Insert(3, GetMultiString(1361))
					
				Case 3 ' Momentary
					
				Case 8 ' Horn
					lblOption.Text = GetMultiString(1362)
					.Items.Insert(1, GetMultiString(1363))
					.Items.Insert(2, GetMultiString(1364))
					.Items.Insert(3, GetMultiString(1365))
					.Items.Insert(4, GetMultiString(1366))
					
				Case 10 ' Priority Relay
					lblOption.Text = GetMultiString(1367)
					.Items.Insert(1, GetMultiString(1225))
					.Items.Insert(2, GetMultiString(1226))
					.Items.Insert(3, GetMultiString(1227))
					.Items.Insert(4, GetMultiString(1228))
					.Items.Insert(5, GetMultiString(1368))
					.Items.Insert(6, GetMultiString(1230))
					.Items.Insert(7, GetMultiString(1369))
					.Items.Insert(8, GetMultiString(1232))
					.Items.Insert(9, GetMultiString(1233))
					.Items.Insert(10, GetMultiString(1234))
					.Items.Insert(11, GetMultiString(1235))
					.Items.Insert(12, GetMultiString(1236))
					
				Case 11, 12, 13
					lblOption.Text = GetMultiString(1370)
					.Items.Insert(1, GetMultiString(1200))
					.Items.Insert(2, GetMultiString(1201))
					.Items.Insert(3, GetMultiString(1202))
					.Items.Insert(4, GetMultiString(1203))
					.Items.Insert(5, GetMultiString(1204))
					.Items.Insert(6, GetMultiString(1205))
					.Items.Insert(7, GetMultiString(1206))
					.Items.Insert(8, GetMultiString(1207))
					.Items.Insert(9, GetMultiString(1208))
					.Items.Insert(10, GetMultiString(1209))
					.Items.Insert(11, GetMultiString(1210))
					.Items.Insert(12, GetMultiString(1211))

				Case Else
					lblOption.Text = GetMultiString(1350)
					.Items.Insert(1, GetMultiString(1196))
					.Items.Insert(2, GetMultiString(1197))
					.Items.Insert(3, GetMultiString(1198))
					
			End Select
			
			bAllowUpdate = m_bAllowUpdate
			
			m_bAllowUpdate = False
			
			' Only types 11, 12 and 13 unlock zone boxes: type 11 unlocks the first box, 12 and 13
			' unlock both. Shown values are capped at "248", and every other type locks and clears
			' both boxes.
			Select Case cmbType.SelectedIndex
				Case 11 ' Latched
					If Val(m_vFirstZone) > 248 Then
						m_bAllowUpdate = False
						m_vFirstZone = "248"
						m_bAllowUpdate = True
					End If
					txtFirstZone.Text = m_vFirstZone
					LockControl(txtFirstZone) = False
					LockControl(txtSecondZone) = True
				Case 12, 13 ' On, Off, Reset, Trigger, Pulse, Pulse Time
					If Val(m_vFirstZone) > 248 Then
						m_bAllowUpdate = False
						m_vFirstZone = "248"
						m_bAllowUpdate = True
					End If
					If Val(m_vSecondZone) > 248 Then
						m_bAllowUpdate = False
						m_vSecondZone = "248"
						m_bAllowUpdate = True
					End If
					txtFirstZone.Text = m_vFirstZone
					txtSecondZone.Text = m_vSecondZone
					LockControl(txtFirstZone) = False
					LockControl(txtSecondZone) = False
				Case Else
					LockControl(txtFirstZone) = True
					LockControl(txtSecondZone) = True
			End Select
			
			m_bAllowUpdate = bAllowUpdate
			
			' If the old option index is past the new list, the last item is selected instead; for
			' example index 5 with 4 items becomes 3.
			If Not (.Items.Count > iOption) Then
				iOption = .Items.Count - 1
			End If
			.SelectedIndex = iOption
			
		End With
	End Sub
	
	Private Sub cmbType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbType.SelectedIndexChanged
		
		On Error Resume Next
		
		InitOptions()
		
	End Sub
	
	''' <summary>
	''' Locking gives the box a system colour, clears its text, makes it read-only and removes it
	''' from the tab order. Unlocking restores a white background. The flag is suspended so clearing
	''' the text is not validated.
	''' </summary>
	Private WriteOnly Property LockControl(ByVal txt As System.Windows.Forms.TextBox) As Boolean
		Set(ByVal Value As Boolean)
			
			Dim WhiteCol As Color
			WhiteCol = System.Drawing.Color.White
			
			On Error Resume Next
			
			Dim bAllowUpdate As Boolean
			
			bAllowUpdate = m_bAllowUpdate
			
			m_bAllowUpdate = False

			With txt
				If Value = True Then
					.BackColor = System.Drawing.ColorTranslator.FromOle(&H8000000B)
					.Text = ""
				Else
					.BackColor = WhiteCol
				End If

				.ReadOnly = Value
				.TabStop = Not Value
			End With

			m_bAllowUpdate = bAllowUpdate
			
		End Set
	End Property
	
	''' <summary>
	''' Returns True only if every character is a digit 0 to 9, so an empty string passes. On the
	''' first non-digit it beeps and returns False; for example "12a" fails at "a".
	''' </summary>
	Private Function IsValid(ByRef sText As String) As Boolean
		
		Dim sTestChar As String
		Dim sValidChars As String
		Dim sValidChar As String
		Dim bFound As Boolean
		Dim iTestChar As Short
		Dim iValidChar As Short
		
		On Error Resume Next
		
		IsValid = False
		
		For iTestChar = 1 To Len(sText)
			
			sTestChar = VB.Mid(sText, iTestChar, 1)
			
			bFound = False
			
			sValidChars = "0123456789"
			
			For iValidChar = 1 To Len(sValidChars)
				
				sValidChar = VB.Mid(sValidChars, iValidChar, 1)
				
				If sTestChar = sValidChar Then
					bFound = True
					Exit For
				End If
				
			Next 
			
			If Not bFound Then
				Beep()
				Exit Function
			End If
			
		Next 
		
		IsValid = True
		
	End Function
	
	Private Sub txtFirstZone_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFirstZone.TextChanged
		
		On Error Resume Next
		
		' A rejected entry restores the last accepted text. An accepted one is stored first and
		' then shown as "248" if larger, so for "300" the field keeps "300" while the box shows
		' "248".
		If Not m_bAllowUpdate Then Exit Sub
		
		If Not IsValid(txtFirstZone.Text) Then
			txtFirstZone.Text = m_vFirstZone
		Else
			m_vFirstZone = txtFirstZone.Text
			If Val(txtFirstZone.Text) > 248 Then
				m_bAllowUpdate = False
				txtFirstZone.Text = "248"
				m_bAllowUpdate = True
			End If
		End If
	End Sub
	
	Private Sub txtSecondZone_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSecondZone.TextChanged
		
		On Error Resume Next
		
		If Not m_bAllowUpdate Then Exit Sub
		
		If Not IsValid(txtSecondZone.Text) Then
			txtSecondZone.Text = m_vSecondZone
		Else
			m_vSecondZone = txtSecondZone.Text
			If Val(txtSecondZone.Text) > 248 Then
				m_bAllowUpdate = False
				txtSecondZone.Text = "248"
				m_bAllowUpdate = True
			End If
		End If
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		
		On Error Resume Next
		
		m_iStatus = 2
		' Hiding the modal form ends ShowDialog in Display, which then reads m_iStatus.
		Me.Hide()
		
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		
		On Error Resume Next
		
		m_iStatus = 1
		Me.Hide()
		
	End Sub
	
	Private Sub Form_Initialize_Renamed()
		
		On Error Resume Next
		
		InitApplicationVariables()
		
	End Sub
	
	Private Sub frmOutputFuncs7400_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		On Error Resume Next

		' Centres the form on the primary screen through twips conversions. Only X and Y are
		' specified, so the size is unchanged.
		Me.SetBounds( _
			CInt(Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsX((Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) - Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsX(Me.Width)) / 2)), _
			CInt(Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsY((Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) - Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsY(Me.Height)) / 2)), _
			0, 0, _
			System.Windows.Forms.BoundsSpecified.X Or System.Windows.Forms.BoundsSpecified.Y)
	End Sub
	
	''' <summary>
	''' Loads the localized captions from the string table. Display later overrides the form
	''' caption, and InitOptions may change lblOption.
	''' </summary>
	Private Sub VBLM_SetProperties()
		On Error Resume Next

		Me.Text = GetMultiString(1264)
		cmdCancel.Text = GetMultiString(119)
		cmdOK.Text = GetMultiString(101)
		fraZones.Text = GetMultiString(1347)
		lblSecondZone.Text = GetMultiString(1348)
		lblFirstZone.Text = GetMultiString(1349)
		lblOption.Text = GetMultiString(1350)
		lblType.Text = GetMultiString(1351)
		On Error GoTo 0
	End Sub
End Class
