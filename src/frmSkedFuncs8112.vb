' Edits one schedule entry in a modal dialog: its type (disabled, date or day of week), its time,
' a time-edit flag and a function code chosen from a numbered list. Display fills the controls
' from the caller's ByRef arguments, hides or disables parts according to the security collection,
' and blocks in ShowDialog. It then writes the edited values back and returns 0 for OK or 1 for
' cancel. While the dialog is open, the option-button, check-box and combo handlers keep the
' shared fields m_iSkedType, m_iSkedDOW and m_sSkedDate current, and cmdOK_Click validates and
' hides the form so ShowDialog returns. LoadFunctions and cmbSkedCode_TextChanged share one
' mapping from three-digit code to list index, and that mapping depends on the panel type.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmSkedFuncs8112
	Inherits System.Windows.Forms.Form
	
#Region "Upgrade Support "
	''' <summary>
	''' Single shared instance handed out by DefInstance; it is replaced with a fresh form whenever
	''' the previous one has been disposed, for example after Display closes it.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmSkedFuncs8112
	''' <summary>
	''' True only while DefInstance is constructing a new form.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmSkedFuncs8112
		Get
			' A disposed form cannot be shown again, so a closed dialog is replaced rather than
			' reused.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmSkedFuncs8112()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmSkedFuncs8112)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	''' <summary>
	''' Dialog result set by the buttons: 1 after a valid OK, 2 after Cancel or failed validation.
	''' Display treats anything but 1 as cancelled.
	''' </summary>
	Private m_iStatus As Short
	Private m_PanelType As modPanelTypes.ePanelType
	''' <summary>
	''' Schedule type chosen by the option buttons (0 disabled, 1 date, 2 day of week), returned to
	''' the caller as SkedType.
	''' </summary>
	Private m_iSkedType As Short
	''' <summary>
	''' Day-of-week bit mask with one position per chkDOW index 0 to 6, kept up to date by
	''' chkDOW_CheckStateChanged as boxes change.
	''' </summary>
	Private m_iSkedDOW As Short
	''' <summary>
	''' Date text in MM/DD form built by IsValidDate, with ** for an unspecified month or day.
	''' </summary>
	Private m_sSkedDate As String
	''' <summary>
	''' Starts as the caller's SkedData and is replaced by cmdOK_Click with the date string or the
	''' day mask. For a disabled schedule it goes back to the caller unchanged.
	''' </summary>
	Private m_vSkedData As Object
	''' <summary>
	''' Security entries keyed by property name, plus an "AuthorityLevel" entry holding the current
	''' user's levels. Each Display routine reads it, so it must be set before they run.
	''' </summary>
	Private m_SecurityLevels As Collection
	
	''' <summary>
	''' Shows the dialog for schedule SkedNo and edits the other arguments in place. Returns 0 when
	''' OK was accepted, 1 when cancelled, or the error number if a step failed. In every case the
	''' form is closed and the shared globals below are cleared before return.
	''' </summary>
	Public Function Display(ByRef SkedNo As Object, ByRef SkedType As Object, ByRef SkedTime As Object, ByRef TimeEdit As Object, ByRef SkedData As Object, ByRef SkedFunc As Object, ByRef SecurityLevels As Object, ByRef PanelType As modPanelTypes.ePanelType) As Integer
		
		'+++++ VB/Rparams Conv +++++
		On Error GoTo ERROR_mDisplay
		' Captions are loaded first so the title and list text set later replace these defaults.
		VBLM_SetProperties()
		'----- VB/Rparams Conv -----
		'copy collection (we do this so VB object variable scope issues do not effect us
		'we know VB will give us a pointer)
		m_SecurityLevels = CType(SecurityLevels, Collection)
		m_PanelType = PanelType
		m_vSkedData = SkedData
		
		Dim pSked As Short
		Dim uSked As Short
		' SkedNo is split into a group and a position within groups of 16, both 1-based: SkedNo 37
		' gives pSked 3 and uSked 6, shown in the title as 306.
		pSked = SkedNo \ 16 + 1
		uSked = SkedNo Mod 16 + 1
		
		' Checking an option button also raises its CheckedChanged handler when the state changes,
		' which sets m_iSkedType and redraws with no data. The explicit Display call after it then
		' loads the caller's values.
		If SkedType = 1 Then
			optDate.Checked = True
			DisplayDate(SkedData)
		ElseIf SkedType = 2 Then 
			optDOW.Checked = True
			DisplayDOW(SkedData)
		Else
			optDisabled.Checked = True
			DisplayDisabled()
		End If
		
		' SkedTime is expected as HH:MM. Characters 1-2 go to the hour box and 4-5 to the minute
		' box; an empty value shows 00:00.
		If Len(SkedTime) > 0 Then
			txtHour.Text = Mid(SkedTime, 1, 2)
			txtMinute.Text = Mid(SkedTime, 4, 2)
		Else
			txtHour.Text = "00"
			txtMinute.Text = "00"
		End If
		
		' Only the value 1 checks the box; anything else leaves the box in its designer state.
		If TimeEdit = 1 Then
			chkTimeEdit.CheckState = System.Windows.Forms.CheckState.Checked
		End If
		
		' Only the first three characters, the code number, are used to preselect a list entry.
		If Len(SkedFunc) > 0 Then
			Call LoadFunctions(Mid(SkedFunc, 1, 3))
		Else
			Call LoadFunctions("")
		End If
		
		Dim secLevels As NET_RpsTLB.ISecurity
		Dim iIndex As Short
		' For each security entry, the matching control is hidden when the user's authority level
		' is below the entry's view level, and disabled when it is below the entry's edit level.
		' The day boxes are indexed from CheckState.Unchecked, which is 0, so Sun through Sat map
		' to chkDOW(0) through chkDOW(6). Names not listed, including the AuthorityLevel entry
		' itself, change nothing.
		For iIndex = 1 To m_SecurityLevels.Count()
			secLevels = m_SecurityLevels.Item(iIndex)
			If m_SecurityLevels.Item("AuthorityLevel").ViewLevel < secLevels.ViewLevel Then
				Select Case secLevels.PropertyName
					Case "Time"
						fraTime.Visible = False
					Case "Date"
						fraDate.Visible = False
					Case "Sun"
						chkDOW(System.Windows.Forms.CheckState.Unchecked).Visible = False
					Case "Mon"
						chkDOW((System.Windows.Forms.CheckState.Unchecked) + 1).Visible = False
					Case "Tue"
						chkDOW((System.Windows.Forms.CheckState.Unchecked) + 2).Visible = False
					Case "Wed"
						chkDOW((System.Windows.Forms.CheckState.Unchecked) + 3).Visible = False
					Case "Thu"
						chkDOW((System.Windows.Forms.CheckState.Unchecked) + 4).Visible = False
					Case "Fri"
						chkDOW((System.Windows.Forms.CheckState.Unchecked) + 5).Visible = False
					Case "Sat"
						chkDOW((System.Windows.Forms.CheckState.Unchecked) + 6).Visible = False
					Case "Time Edit"
						chkTimeEdit.Visible = False
					Case "Function Code Ref.# and Description"
						fraCode.Visible = False
				End Select
			End If
			If m_SecurityLevels.Item("AuthorityLevel").EditLevel < secLevels.EditLevel Then
				Select Case secLevels.PropertyName
					Case "Time"
						fraTime.Enabled = False
					Case "Date"
						fraDate.Enabled = False
					Case "Sun"
						chkDOW(System.Windows.Forms.CheckState.Unchecked).Enabled = False
					Case "Mon"
						chkDOW((System.Windows.Forms.CheckState.Unchecked) + 1).Enabled = False
					Case "Tue"
						chkDOW((System.Windows.Forms.CheckState.Unchecked) + 2).Enabled = False
					Case "Wed"
						chkDOW((System.Windows.Forms.CheckState.Unchecked) + 3).Enabled = False
					Case "Thu"
						chkDOW((System.Windows.Forms.CheckState.Unchecked) + 4).Enabled = False
					Case "Fri"
						chkDOW((System.Windows.Forms.CheckState.Unchecked) + 5).Enabled = False
					Case "Sat"
						chkDOW((System.Windows.Forms.CheckState.Unchecked) + 6).Enabled = False
					Case "Time Edit"
						chkTimeEdit.Enabled = False
					Case "Function Code Ref.# and Description"
						fraCode.Enabled = False
				End Select
			End If
		Next 
		
		Dim sSkedNo As String
		' The title template has a SKED placeholder, replaced by the group number followed by a
		' two-digit position.
		sSkedNo = modGeneral.GetMultiString(1519)
		sSkedNo = modGeneral.ReplaceVariable(sSkedNo, "SKED", CStr(pSked) & VB6.Format(uSked, "00"))
		Me.Text = sSkedNo
		' Blocks until cmdOK_Click or cmdCancel_Click hides the form; m_iStatus then tells which
		' one did.
		Me.ShowDialog()
		
		If m_iStatus = 1 Then
			'UPGRADE_WARNING: Couldn't resolve default property of object SkedType. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			SkedType = m_iSkedType
			SkedTime = txtHour.Text & ":" & txtMinute.Text
			'UPGRADE_WARNING: Couldn't resolve default property of object TimeEdit. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			TimeEdit = CShort(chkTimeEdit.CheckState = System.Windows.Forms.CheckState.Unchecked) + 1
			SkedData = m_vSkedData
			
			' A disabled schedule or an empty combo returns an empty function code; otherwise the
			' three-digit prefix of the combo text is returned.
			If optDisabled.Checked Or Len(cmbSkedCode.Text) = 0 Then
				SkedFunc = ""
			Else
				SkedFunc = Mid(cmbSkedCode.Text, 1, 3)
			End If
			Display = 0
		Else
			Display = 1
		End If
		
' Cleanup runs for success, cancel and error alike. Errors here are ignored so the form always
' reaches Close.
EXIT_mDisplay: 
		On Error Resume Next
		
		'UPGRADE_NOTE: Object secLevels may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
		secLevels = Nothing
		m_SecurityLevels = Nothing
		' These module-level objects are shared with other code and are cleared here on every
		' exit.
		modDbObj.gDbObj = Nothing
		modGeneral.gErrObj = Nothing
		modGeneral.gString = Nothing
		
		Me.Close()
		Exit Function
		
ERROR_mDisplay: 
		' The error number becomes the return value, so callers can only tell it apart from OK and
		' cancel when it is neither 0 nor 1.
		Display = Err.Number
		Resume EXIT_mDisplay
		Resume
	End Function
	
	''' <summary>
	''' Shows the date frame, hides the day-of-week frame and selects a month and day. DateValue is
	''' MM/DD text where ** means any; 00/00 and a missing value both fall back to the first month
	''' and the first day.
	''' </summary>
	Public Sub DisplayDate(Optional ByRef DateValue_Renamed As Object = Nothing)
		
		'+++++++++++++++++++++++++++++++++++++++++++++++
		'Sub: sOpenDlg8100.DisplayDate
		'Purpose: Display the date options in the group box
		'Arguments: 1. Date - date information
		'Outputs: None
		'Dependencies: frmSkedFuncs
		'Modification history:
		
		'08/26/99  Added header
		'+++++++++++++++++++++++++++++++++++++++++++++++
		
		Dim sMonth As String
		Dim sDay As String
		
		Dim iMonth As Short
		Dim iDay As Short
		
		Dim iViewLevel As Short
		
		On Error Resume Next
		
		' Every check below compares against the user's view level taken from AuthorityLevel. The
		' date and code frames are only made visible or enabled here, never hidden or disabled.
		iViewLevel = m_SecurityLevels.Item("AuthorityLevel").ViewLevel
		
		' day of week is disabled
		fraDOW.Visible = False
		
		' if they have date view security, show the date frame
		If iViewLevel >= m_SecurityLevels.Item("Date").ViewLevel Then
			fraDate.Visible = True
		End If
		
		' if they have date edit security, enable the date frame
		If iViewLevel >= m_SecurityLevels.Item("Date").EditLevel Then
			fraDate.Enabled = True
		End If
		
		' if they have function code ref view security, show the function code frame
		If iViewLevel >= m_SecurityLevels.Item("Function Code Ref.# and Description").ViewLevel Then
			fraCode.Visible = True
		End If
		
		' if they have function code ref edit security, enable the function code frame
		If iViewLevel >= m_SecurityLevels.Item("Function Code Ref.# and Description").EditLevel Then
			fraCode.Enabled = True
		End If
		
        If Not DateValue_Renamed Is Nothing Then
            If Not IsNothing(DateValue_Renamed) And DateValue_Renamed <> "00/00" Then

                ' this is the new style of month/day parsing
                ' This will return 'iMonth = 0' for "**" and
                ' a value greater than 0 for the 1-based month.
                sMonth = Mid(DateValue_Renamed, 1, 2)
                sDay = Mid(DateValue_Renamed, 4, 2)

                ' get the integer values
                ' Month
                If sMonth = "**" Then
                    iMonth = 0
                Else
                    ' Val returns 0 for text without leading digits, so an unparsable part also
                    ' lands on the ** entry.
                    iMonth = Val(sMonth)
                End If

                ' Day
                If sDay = "**" Then
                    iDay = 0
                Else
                    iDay = Val(sDay)
                End If
            Else
                iMonth = -1
                iDay = -1
            End If
        Else
            iMonth = -2
            iDay = -2
        End If
		' The month list must be filled and selected before LoadDayList, which sizes the day list
		' from the selected month's stored day count.
		LoadMonthList()
		
		
		If iMonth = -1 Or iMonth = -2 Then
			' Index 1 is the first real month, skipping the ** entry at index 0.
			cmbMonth.SelectedIndex = 1
		Else
			' Setting the month index raises cmbMonth_SelectedIndexChanged, which rebuilds the day
			' list. The explicit LoadDayList below repeats this so the list is ready even if the
			' index did not change.
			cmbMonth.SelectedIndex = iMonth
		End If
		
		LoadDayList()
		If iDay = -1 Or iDay = -2 Then
			cmbDay.SelectedIndex = 1
		Else
			cmbDay.SelectedIndex = iDay
		End If
		
	End Sub
	
	''' <summary>
	''' Shows the day-of-week frame, hides the date frame, and sets each day box from the security
	''' entries and, when a mask is given, from the SkedDOW bit mask.
	''' </summary>
	Private Sub DisplayDOW(Optional ByRef SkedDOW As Object = Nothing)
		
		'+++++++++++++++++++++++++++++++++++++++++++++++
		'Sub: sOpenDlg8100.DisplayDOW
		'Purpose: Display the DOW options in the group box
		'Arguments: 1. SkedDOW - day of week bit mask
		'Outputs: None
		'Dependencies: frmSkedFuncs
		'Modification history:
		
		'08/26/99  Added header
		'+++++++++++++++++++++++++++++++++++++++++++++++
		
		Dim sDOW As Object
		Dim iDOW As Short
		
		Dim bViewOK As Boolean
		Dim bEditOK As Boolean
		Dim iNumDOWViewLevel As Short
		Dim iNumDOWEditLevel As Short
		
		Dim iViewLevel As Short

        On Error Resume Next

        ' The seven day names used as security keys come from localized strings and are looked up
        ' by the same index as chkDOW.
        sDOW = New Object() {modGeneral.GetMultiString(1537), modGeneral.GetMultiString(1538), modGeneral.GetMultiString(1539), modGeneral.GetMultiString(1540), modGeneral.GetMultiString(1541), modGeneral.GetMultiString(1542), modGeneral.GetMultiString(1543)}
		
		iViewLevel = m_SecurityLevels.Item("AuthorityLevel").ViewLevel
		
		fraDate.Visible = False
		
		' The frame starts visible and enabled; it is turned off below only when no day box passes
		' the view or edit test.
		fraDOW.Visible = True
		fraDOW.Enabled = True
		
		If iViewLevel >= m_SecurityLevels.Item("Function Code Ref.# and Description").ViewLevel Then
			fraCode.Visible = True
		End If
		
		If iViewLevel >= m_SecurityLevels.Item("Function Code Ref.# and Description").EditLevel Then
			fraCode.Enabled = True
		End If
		
		
		' Each box is shown when the user's view level reaches the day's view level, and enabled
		' when it reaches the day's edit level. The counters record how many boxes passed each
		' test.
		For iDOW = 0 To 6
			With m_SecurityLevels.Item(sDOW(iDOW))
				bViewOK = iViewLevel >= .ViewLevel
				bEditOK = iViewLevel >= .EditLevel
				
				chkDOW(iDOW).Visible = bViewOK
				chkDOW(iDOW).Enabled = bEditOK
				
				If bViewOK Then
					iNumDOWViewLevel = iNumDOWViewLevel + 1
				End If
				If bEditOK Then
					iNumDOWEditLevel = iNumDOWEditLevel + 1
				End If
			End With
			
		Next iDOW
		
		If iNumDOWViewLevel = 0 Then
			fraDOW.Visible = False
		End If
		If iNumDOWEditLevel = 0 Then
			fraDOW.Enabled = False
		End If
		
		' With no mask, as when the option button is clicked, the boxes keep their current checks.
		' Setting each CheckState raises chkDOW_CheckStateChanged when the state changes, which
		' writes that position back into m_iSkedDOW, so the field ends up matching the loaded
		' mask.
		If Not SkedDOW Is Nothing Then
			For iDOW = 0 To 6
				'UPGRADE_WARNING: Couldn't resolve default property of object TempVar. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				Dim TempVar As Object
				' The mask is converted to Short before BitGet0 reads position iDOW from it.
				TempVar = CObj(CShort(SkedDOW))
				If BitGet0(TempVar, iDOW) Then
					chkDOW(iDOW).CheckState = System.Windows.Forms.CheckState.Checked
				Else
					chkDOW(iDOW).CheckState = System.Windows.Forms.CheckState.Unchecked
				End If
			Next iDOW
		End If
	End Sub
	
	''' <summary>
	''' Hides the date, day-of-week and code frames; the time frame stays as Display left it.
	''' </summary>
	Private Sub DisplayDisabled()
		
		'+++++++++++++++++++++++++++++++++++++++++++++++
		'Sub: sOpenDlg8100.DisplayDisabled
		'Purpose: Display the disabled options in the group box
		'Arguments: none
		'Outputs: None
		'Dependencies: frmSkedFuncs
		'Modification history:
		
		'08/26/99  Added header
		'+++++++++++++++++++++++++++++++++++++++++++++++
		
		On Error Resume Next
		
		fraDate.Visible = False
		fraDOW.Visible = False
		fraCode.Visible = False
		
	End Sub
	
	''' <summary>
	''' Fills cmbSkedCode with one entry per function code, each text starting with the three-digit
	''' code and two spaces, then selects the entry for SkedFunc. Codes run consecutively from 001,
	''' so on a pnl8112A panel code N sits at index N - 1. Other panel types omit codes 117 to 236,
	''' so their codes 237 and up sit at index N - 121.
	''' </summary>
	Private Sub LoadFunctions(ByRef SkedFunc As Object)
		
		On Error Resume Next
		
		With cmbSkedCode
			.Items.Clear()
			.Items.Add("001  " & modGeneral.GetMultiString(1544))
			.Items.Add("002  " & modGeneral.GetMultiString(1545))
			.Items.Add("003  " & modGeneral.GetMultiString(1546))
			.Items.Add("004  " & modGeneral.GetMultiString(1547))
			.Items.Add("005  " & modGeneral.GetMultiString(1548))
			.Items.Add("006  " & modGeneral.GetMultiString(1549))
			.Items.Add("007  " & modGeneral.GetMultiString(1550))
			.Items.Add("008  " & modGeneral.GetMultiString(1551))
			.Items.Add("009  " & modGeneral.GetMultiString(1552))
			.Items.Add("010  " & modGeneral.GetMultiString(1553))
			
			Dim sLocationString As String
			
			' Templates carry a placeholder such as RELAY, ZONE, COMBO, LEVEL or DOOR, which
			' ReplaceVariable fills with a number counted from 1 within each block: code 011 gets
			' 1 and code 018 gets 8.
			sLocationString = modGeneral.GetMultiString(1554)
			Dim cCntr As Short
			For cCntr = 11 To 18
				.Items.Add("0" & CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sLocationString, "RELAY", CStr(cCntr - 10)))
			Next cCntr
			
			.Items.Add("019  " & modGeneral.GetMultiString(1556))
			
			sLocationString = modGeneral.GetMultiString(1555)
			For cCntr = 20 To 27
				.Items.Add("0" & CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sLocationString, "RELAY", CStr(cCntr - 19)))
			Next cCntr
			
			.Items.Add("028  " & modGeneral.GetMultiString(1558))
			
			sLocationString = modGeneral.GetMultiString(1557)
			For cCntr = 29 To 36
				.Items.Add("0" & CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sLocationString, "RELAY", CStr(cCntr - 28)))
			Next cCntr
			
			.Items.Add("037  " & modGeneral.GetMultiString(1560))
			
			sLocationString = modGeneral.GetMultiString(1559)
			For cCntr = 38 To 45
				.Items.Add("0" & CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sLocationString, "RELAY", CStr(cCntr - 37)))
			Next cCntr
			
			.Items.Add("046  " & modGeneral.GetMultiString(1562))
			
			sLocationString = modGeneral.GetMultiString(1563)
			For cCntr = 47 To 54
				.Items.Add("0" & CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sLocationString, "ZONE", CStr(cCntr - 46)))
			Next cCntr
			
			sLocationString = modGeneral.GetMultiString(1564)
			For cCntr = 55 To 62
				.Items.Add("0" & CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sLocationString, "ZONE", CStr(cCntr - 54)))
			Next cCntr
			
			sLocationString = modGeneral.GetMultiString(1565)
			For cCntr = 63 To 70
				.Items.Add("0" & CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sLocationString, "ZONE", CStr(cCntr - 62)))
			Next cCntr
			
			Dim sString As String
			Dim sRelayString As String
			
			sString = modGeneral.GetMultiString(1566)
			sRelayString = modGeneral.GetMultiString(1567)
			For cCntr = 71 To 86 Step 2
				' Codes alternate between two templates and share one zone number per pair: (cCntr
				' - 71) \ 2 + 1 gives 1 for codes 071 and 072, and 8 for codes 085 and 086.
				.Items.Add("0" & CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "ZONE", CStr((cCntr - 71) \ 2 + 1)))
				.Items.Add("0" & CStr(cCntr + 1) & "  " & modGeneral.ReplaceVariable(sRelayString, "ZONE", CStr((cCntr - 71) \ 2 + 1)))
			Next cCntr
			
			.Items.Add("087  " & modGeneral.GetMultiString(1568))
			.Items.Add("088  " & modGeneral.GetMultiString(1569))
			
			sString = modGeneral.GetMultiString(1570)
			For cCntr = 89 To 96
				.Items.Add("0" & CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "COMBO", CStr(cCntr - 88)))
			Next cCntr
			For cCntr = 97 To 102
				' Only 97 to 99 have two digits and need a leading zero; 100 to 102 are already
				' three wide. These six codes continue the COMBO numbering at 91 to 96 rather than
				' 9 to 14.
				If Len(CStr(cCntr)) < 3 Then
					.Items.Add("0" & CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "COMBO", CStr(cCntr - 6)))
				Else
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "COMBO", CStr(cCntr - 6)))
				End If
			Next cCntr
			
			sString = modGeneral.GetMultiString(1561)
			For cCntr = 103 To 110
				.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "COMBO", CStr(cCntr - 102)))
			Next cCntr
			
			' Same numbering as codes 097 to 102: code 111 gives 91 and code 116 gives 96.
			For cCntr = 111 To 116
				.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "COMBO", CStr(cCntr - 20)))
			Next cCntr
			
			' Codes 117 to 236 exist only for pnl8112A; other panels skip all 120 of them, which
			' is why their later codes are offset by 121 instead of 1.
			If m_PanelType = modPanelTypes.ePanelType.pnl8112A Then
				sString = modGeneral.GetMultiString(1571)
				For cCntr = 117 To 123
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "LEVEL", CStr(cCntr - 116)))
				Next cCntr
				
				.Items.Add("124  " & modGeneral.GetMultiString(1572))
				
				sString = modGeneral.GetMultiString(1576)
				For cCntr = 125 To 131
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "LEVEL", CStr(cCntr - 124)))
				Next cCntr
				
				.Items.Add("132  " & modGeneral.GetMultiString(1573))
				
				sString = modGeneral.GetMultiString(1578)
				For cCntr = 133 To 139
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "LEVEL", CStr(cCntr - 132)))
				Next cCntr
				
				.Items.Add("140  " & modGeneral.GetMultiString(1574))
				
				sString = modGeneral.GetMultiString(1876)
				For cCntr = 141 To 147
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "LEVEL", CStr(cCntr - 140)))
				Next cCntr
				
				.Items.Add("148  " & modGeneral.GetMultiString(1575))
				
				sString = modGeneral.GetMultiString(1877)
				For cCntr = 149 To 155
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "LEVEL", CStr(cCntr - 148)))
				Next cCntr
				
				.Items.Add("156  " & modGeneral.GetMultiString(1577))
				
				sString = modGeneral.GetMultiString(1878)
				For cCntr = 157 To 163
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "LEVEL", CStr(cCntr - 156)))
				Next cCntr
				
				.Items.Add("164  " & modGeneral.GetMultiString(1579))
				
				sString = modGeneral.GetMultiString(1580)
				For cCntr = 165 To 168
					' Chr(cCntr - 100) passes character codes 65 to 68. Each later group of four
					' codes subtracts a larger offset, so every group uses the same four
					' characters.
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "DOOR", CStr(Chr(cCntr - 100))))
				Next cCntr
				
				sString = modGeneral.GetMultiString(1581)
				For cCntr = 169 To 172
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "DOOR", CStr(Chr(cCntr - 104))))
				Next cCntr
				
				sString = modGeneral.GetMultiString(1582)
				For cCntr = 173 To 176
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "DOOR", CStr(Chr(cCntr - 108))))
				Next cCntr
				
				sString = modGeneral.GetMultiString(1583)
				For cCntr = 177 To 180
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "DOOR", CStr(Chr(cCntr - 112))))
				Next cCntr
				
				sString = modGeneral.GetMultiString(1584)
				For cCntr = 181 To 184
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "DOOR", CStr(Chr(cCntr - 116))))
				Next cCntr
				
				sString = modGeneral.GetMultiString(1585)
				For cCntr = 185 To 188
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "DOOR", CStr(Chr(cCntr - 120))))
				Next cCntr
				
				sString = modGeneral.GetMultiString(1879)
				For cCntr = 189 To 192
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "DOOR", CStr(Chr(cCntr - 124))))
				Next cCntr
				
				sString = modGeneral.GetMultiString(1880)
				For cCntr = 193 To 196
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "DOOR", CStr(Chr(cCntr - 128))))
				Next cCntr
				
				sString = modGeneral.GetMultiString(1881)
				For cCntr = 197 To 200
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "DOOR", CStr(Chr(cCntr - 132))))
				Next cCntr
				
				sString = modGeneral.GetMultiString(1882)
				For cCntr = 201 To 204
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "DOOR", CStr(Chr(cCntr - 136))))
				Next cCntr
				
				sString = modGeneral.GetMultiString(1883)
				For cCntr = 205 To 208
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "DOOR", CStr(Chr(cCntr - 140))))
				Next cCntr
				
				sString = modGeneral.GetMultiString(1884)
				For cCntr = 209 To 212
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "DOOR", CStr(Chr(cCntr - 144))))
				Next cCntr
				
				sString = modGeneral.GetMultiString(1885)
				For cCntr = 213 To 216
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "DOOR", CStr(Chr(cCntr - 148))))
				Next cCntr
				
				sString = modGeneral.GetMultiString(1886)
				For cCntr = 217 To 220
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "DOOR", CStr(Chr(cCntr - 152))))
				Next cCntr
				
				sString = modGeneral.GetMultiString(1887)
				For cCntr = 221 To 224
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "DOOR", CStr(Chr(cCntr - 156))))
				Next cCntr
				
				sString = modGeneral.GetMultiString(1586)
				For cCntr = 225 To 228
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "DOOR", CStr(Chr(cCntr - 160))))
				Next cCntr
				
				sString = modGeneral.GetMultiString(1587)
				For cCntr = 229 To 232
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "DOOR", CStr(Chr(cCntr - 164))))
				Next cCntr
				
				sString = modGeneral.GetMultiString(1588)
				For cCntr = 233 To 236
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "DOOR", CStr(Chr(cCntr - 168))))
				Next cCntr
				
			End If
			
			.Items.Add("237  " & modGeneral.GetMultiString(1589))
			
			Dim sRelayOffString As String
			
			sString = modGeneral.GetMultiString(1888)
			sRelayOffString = modGeneral.GetMultiString(1889)
			' Codes come in pairs: even codes use sString and odd codes use sRelayOffString, both
			' with the same number. The numbers run 1 to 8 for codes 238 to 253, then 91 to 96 for
			' codes 254 to 265.
			For cCntr = 238 To 253 Step 2
				.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "COMBO", CStr((cCntr - 238) \ 2 + 1)))
				.Items.Add(CStr(cCntr + 1) & "  " & modGeneral.ReplaceVariable(sRelayOffString, "COMBO", CStr((cCntr - 238) \ 2 + 1)))
			Next cCntr
			
			For cCntr = 254 To 265 Step 2
				.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "COMBO", CStr((cCntr - 254) \ 2 + 91)))
				.Items.Add(CStr(cCntr + 1) & "  " & modGeneral.ReplaceVariable(sRelayOffString, "COMBO", CStr((cCntr - 254) \ 2 + 91)))
			Next cCntr
			
			sString = modGeneral.GetMultiString(1590)
			sRelayOffString = modGeneral.GetMultiString(1591)
			For cCntr = 266 To 281 Step 2
				.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "COMBO", CStr((cCntr - 266) \ 2 + 1)))
				.Items.Add(CStr(cCntr + 1) & "  " & modGeneral.ReplaceVariable(sRelayOffString, "COMBO", CStr((cCntr - 266) \ 2 + 1)))
			Next cCntr
			
			For cCntr = 282 To 293 Step 2
				.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "COMBO", CStr((cCntr - 282) \ 2 + 91)))
				.Items.Add(CStr(cCntr + 1) & "  " & modGeneral.ReplaceVariable(sRelayOffString, "COMBO", CStr((cCntr - 282) \ 2 + 91)))
			Next cCntr
			
			sString = modGeneral.GetMultiString(1592)
			sRelayOffString = modGeneral.GetMultiString(1593)
			For cCntr = 294 To 309 Step 2
				.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "RELAY", CStr((cCntr - 294) \ 2 + 1)))
				.Items.Add(CStr(cCntr + 1) & "  " & modGeneral.ReplaceVariable(sRelayOffString, "RELAY", CStr((cCntr - 294) \ 2 + 1)))
			Next cCntr
			
			sString = modGeneral.GetMultiString(1890)
			For cCntr = 310 To 317
				.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "ZONE", CStr(cCntr - 309)))
			Next cCntr
			
			.Items.Add("318  " & modGeneral.GetMultiString(1594))
			
			sString = modGeneral.GetMultiString(1891)
			For cCntr = 319 To 326
				.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "ZONE", CStr(cCntr - 318)))
			Next cCntr
			
			.Items.Add("327  " & modGeneral.GetMultiString(1595))
			
			' The last block, codes 328 to 347, also exists only for pnl8112A, so other panels end
			' at code 327 with 207 entries in all.
			If m_PanelType = modPanelTypes.ePanelType.pnl8112A Then
				.Items.Add("328  " & modGeneral.GetMultiString(1596))
				.Items.Add("329  " & modGeneral.GetMultiString(1597))
				
				sString = modGeneral.GetMultiString(1598)
				For cCntr = 330 To 333
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "DOOR", CStr(Chr(cCntr - 265))))
				Next cCntr
				
				.Items.Add("334  " & modGeneral.GetMultiString(1599))
				.Items.Add("335  " & modGeneral.GetMultiString(1600))
				sString = modGeneral.GetMultiString(1601)
				For cCntr = 336 To 339
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "DOOR", CStr(Chr(cCntr - 271))))
				Next cCntr
				sString = modGeneral.GetMultiString(1602)
				For cCntr = 340 To 343
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "DOOR", CStr(Chr(cCntr - 275))))
				Next cCntr
				sString = modGeneral.GetMultiString(1603)
				For cCntr = 344 To 347
					.Items.Add(CStr(cCntr) & "  " & modGeneral.ReplaceVariable(sString, "DOOR", CStr(Chr(cCntr - 279))))
				Next cCntr
			End If
			
			' Val reads the leading digits of the code. For a non-8112A panel, code 250 selects
			' index 129 and code 005 selects index 4. A code outside the list makes the assignment
			' fail, and the error is skipped.
			If SkedFunc = "" Then
				.SelectedIndex = -1
			Else
				If Val(SkedFunc) >= 237 And m_PanelType <> modPanelTypes.ePanelType.pnl8112A Then
					.SelectedIndex = Val(SkedFunc) - 121
				Else
					.SelectedIndex = Val(SkedFunc) - 1
				End If
			End If
		End With
	End Sub
	
	''' <summary>
	''' Filters what is typed into the code combo. Empty text, one or two digits, or a three-digit
	''' code present for this panel type are accepted and remembered; a valid three-digit code also
	''' selects its entry. Other text is cut back to its first three characters when it is longer
	''' than three; otherwise it is replaced by the last accepted text with a beep.
	''' </summary>
	Private Sub cmbSkedCode_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSkedCode.TextChanged
		
		'+++++++++++++++++++++++++++++++++++++++++++++++
		'Sub: clsSkedFuncs8100.cmbSkedFunc_TextChange
		'Purpose: Process the valid entries in the text combo
		'Arguments: none
		'Outputs: none
		'Dependencies: None
		'Modification history:
		
		'08/31/99  Added header
		'+++++++++++++++++++++++++++++++++++++++++++++++
		
		On Error Resume Next
		
		' Last accepted three-character prefix, kept between calls as a static local.
		Static g_sSkedFunc As String
		Dim bOK As Boolean
		Dim iFunc As Short
		Dim sFunc As String
		Dim bHasChars As Boolean
		
		If cmbSkedCode.Text <> "" Then
			' Longer text, such as a full list entry, keeps its first three characters in case it
			' must be cut back.
			If Len(cmbSkedCode.Text) > 3 Then
				sFunc = Mid(cmbSkedCode.Text, 1, 3)
				bHasChars = True
			End If
			If IsNumeric(cmbSkedCode.Text) Then
				iFunc = Val(cmbSkedCode.Text)
				If Len(cmbSkedCode.Text) = 3 Then
					If m_PanelType <> modPanelTypes.ePanelType.pnl8112A Then
						' Uses the same ranges and offsets as LoadFunctions: for other panels,
						' code 240 selects index 119.
						If iFunc >= 1 And iFunc <= 116 Then
							bOK = True
							cmbSkedCode.SelectedIndex = Val(cmbSkedCode.Text) - 1
						ElseIf iFunc >= 237 And iFunc <= 327 Then 
							bOK = True
							cmbSkedCode.SelectedIndex = Val(cmbSkedCode.Text) - 121
						End If
					Else
						If iFunc >= 1 And iFunc <= 347 Then
							bOK = True
							cmbSkedCode.SelectedIndex = Val(cmbSkedCode.Text) - 1
						End If
					End If
				ElseIf Len(cmbSkedCode.Text) < 3 Then 
					bOK = True
				End If
			End If
		Else
			bOK = True
		End If
		
		If bOK Then
			g_sSkedFunc = Mid(cmbSkedCode.Text, 1, 3)
		Else
			' Assigning Text raises this handler again with the shorter text: "1234" becomes
			' "123", which is then checked as a three-digit code.
			If bHasChars Then
				cmbSkedCode.Text = sFunc
			Else
				cmbSkedCode.Text = g_sSkedFunc
				Call Beep()
			End If
		End If
		
	End Sub
	
	''' <summary>
	''' Rebuilds the month list with ** at index 0 and the months at indexes 1 to 12, so the index
	''' equals the month number. Each entry's ItemData holds its maximum day count (29 for the
	''' second month, 31 for **), which LoadDayList reads.
	''' </summary>
	Private Sub LoadMonthList()
		
		Static g_iCmbMon As Short
		
		On Error Resume Next
		
		With cmbMonth
			' The previous selection is restored after the rebuild when it is still in range;
			' Items.Clear alone would lose it.
			g_iCmbMon = .SelectedIndex
			.Items.Clear()
			
			' enter the 'no value' into the list.
			.Items.Insert(0, "**")
			VB6.SetItemData(cmbMonth, 0, 31)
			.Items.Insert(1, modGeneral.GetMultiString(1156))
			VB6.SetItemData(cmbMonth, 1, 31)
			.Items.Insert(2, modGeneral.GetMultiString(1157))
			VB6.SetItemData(cmbMonth, 2, 29)
			.Items.Insert(3, modGeneral.GetMultiString(1158))
			VB6.SetItemData(cmbMonth, 3, 31)
			.Items.Insert(4, modGeneral.GetMultiString(1159))
			VB6.SetItemData(cmbMonth, 4, 30)
			.Items.Insert(5, modGeneral.GetMultiString(1160))
			VB6.SetItemData(cmbMonth, 5, 31)
			.Items.Insert(6, modGeneral.GetMultiString(1161))
			VB6.SetItemData(cmbMonth, 6, 30)
			.Items.Insert(7, modGeneral.GetMultiString(1162))
			VB6.SetItemData(cmbMonth, 7, 31)
			.Items.Insert(8, modGeneral.GetMultiString(1163))
			VB6.SetItemData(cmbMonth, 8, 31)
			.Items.Insert(9, modGeneral.GetMultiString(1164))
			VB6.SetItemData(cmbMonth, 9, 30)
			.Items.Insert(10, modGeneral.GetMultiString(1165))
			VB6.SetItemData(cmbMonth, 10, 31)
			.Items.Insert(11, modGeneral.GetMultiString(1166))
			VB6.SetItemData(cmbMonth, 11, 30)
			.Items.Insert(12, modGeneral.GetMultiString(1167))
			VB6.SetItemData(cmbMonth, 12, 31)
			
			If .Items.Count > g_iCmbMon Then
				.SelectedIndex = g_iCmbMon
			Else
				.SelectedIndex = -1
			End If
			
		End With
		
	End Sub
	
	''' <summary>
	''' Rebuilds the day list as ** at index 0 followed by 1 up to the selected month's day count,
	''' so the index equals the day number.
	''' </summary>
	Private Sub LoadDayList()
		
		Static g_iCmbDay As Short
		' This is the max number of days for the month
		Dim iNumDays As Short
		Dim iIndex As Short
		
		On Error GoTo ERROR_LOADDAYLIST
		' With no month selected, GetItemData fails and the error handler exits, leaving the day
		' list as it was.
		iNumDays = VB6.GetItemData(cmbMonth, cmbMonth.SelectedIndex)
		
		
		With cmbDay
			g_iCmbDay = .SelectedIndex
			.Items.Clear()
			
			' enter the 'no value' into the list
			.Items.Insert(0, "**")
			
			' loop through and add the correct number of days
			For iIndex = 1 To iNumDays
				.Items.Insert(iIndex, CStr(iIndex))
			Next iIndex
			
			' reselect the saved day
			If .Items.Count > g_iCmbDay Then
				.SelectedIndex = g_iCmbDay
			Else
				.SelectedIndex = -1
			End If
		End With
		
EXIT_LOADDAYLIST: 
		On Error Resume Next
		Exit Sub
		
ERROR_LOADDAYLIST: 
		Resume EXIT_LOADDAYLIST
		Resume
		
	End Sub
	
	''' <summary>
	''' Entering the day combo with no month chosen selects ** first, so the day list is filled with
	''' the 31-day default.
	''' </summary>
	Private Sub cmbDay_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDay.Enter
		
		'+++++++++++++++++++++++++++++++++++++++++++++++
		'Sub: frmSkedFuncs.cmbDay_Enter
		'Purpose: Process the cmbDay  combo box entry event
		'Arguments: none
		'Outputs: none
		'Dependencies: None
		'Modification history:
		
		'08/12/99  Added header
		'+++++++++++++++++++++++++++++++++++++++++++++++
		
		On Error Resume Next
		
		'Load the days
		If cmbMonth.SelectedIndex = -1 Then
			cmbMonth.SelectedIndex = 0
		End If
		LoadDayList()
		
	End Sub
	
	Private Sub cmbMonth_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMonth.SelectedIndexChanged
		
		'+++++++++++++++++++++++++++++++++++++++++++++++
		'Sub: frmSkedFuncs.cmbMonth_SelectedIndexChanged
		'Purpose: Process the cmbMonth  combo box change event
		'Arguments: none
		'Outputs: none
		'Dependencies: None
		'Modification history:
		
		'08/12/99  Added header
		'+++++++++++++++++++++++++++++++++++++++++++++++
		
		On Error Resume Next
		
		LoadDayList()
		
	End Sub
	
	''' <summary>
	''' When both combos have a selection, builds m_sSkedDate from them and returns True. Otherwise
	''' it beeps, shows a message for whichever is missing, focuses the combo that needs fixing and
	''' returns False.
	''' </summary>
	Private Function IsValidDate() As Boolean
		
		'+++++++++++++++++++++++++++++++++++++++++++++++
		'Sub: frmSkedFuncs.IsValidDate
		'Purpose: Do the validation of the day/month combo boxes
		'Arguments: none
		'Outputs: true/false
		'Dependencies: None
		'Modification history:
		
		'08/13/99  Added header
		
		'+++++++++++++++++++++++++++++++++++++++++++++++
		
		Dim sDay As String
		Dim sMonth As String
		Dim bFocus As Short
		
		On Error Resume Next
		
		IsValidDate = True
		
		If cmbMonth.SelectedIndex <> -1 And cmbDay.SelectedIndex <> -1 Then
			'is "**"
			If cmbMonth.SelectedIndex = 0 Then
				m_sSkedDate = "**"
			Else
				m_sSkedDate = VB6.Format(Str(cmbMonth.SelectedIndex), "00")
			End If
			If cmbDay.SelectedIndex = 0 Then
				m_sSkedDate = m_sSkedDate & "/**"
			Else
				m_sSkedDate = m_sSkedDate & "/" & VB6.Format(Str(cmbDay.SelectedIndex), "00")
			End If
		Else
			If cmbMonth.SelectedIndex = -1 Then 'is invalid
				' bFocus collects bit 1 for a missing month and bit 2 for a missing day, so 3
				' means both are missing, and the month is focused first.
				bFocus = 1
			End If
			If cmbDay.SelectedIndex = -1 Then 'is invalid
				bFocus = bFocus Or 2
			End If
			Call Beep()
			IsValidDate = False
			
			Select Case bFocus
				
				Case 1
					
					Call MsgBox(modGeneral.GetMultiString(1604), MsgBoxStyle.OKOnly, modGeneral.GetMultiString(1605))
					cmbMonth.Focus()
				Case 2
					
					Call MsgBox(modGeneral.GetMultiString(1606), MsgBoxStyle.OKOnly, modGeneral.GetMultiString(1607))
					cmbDay.Focus()
				Case 3
					
					Call MsgBox(modGeneral.GetMultiString(1608), MsgBoxStyle.OKOnly, modGeneral.GetMultiString(1609))
					cmbMonth.Focus()
			End Select
		End If
		
	End Function
	
	''' <summary>
	''' Only checks that the code text is at least three characters long; digit and range filtering
	''' happens in cmbSkedCode_TextChanged as the text changes.
	''' </summary>
	Private Function IsValidSkedCode() As Boolean
		
		'+++++++++++++++++++++++++++++++++++++++++++++++
		'Sub: sOpenDlg8100.IsValidSkedCode
		'Purpose: Return whether or not the combo has a valid code or is blank
		'Arguments: 1. None
		'Outputs: boolean, true/false
		'Dependencies: None
		'Modification history:
		'08/12/99  Added header
		'+++++++++++++++++++++++++++++++++++++++++++++++
		
		On Error Resume Next
		
		IsValidSkedCode = True
		
		'check for short
		If Len(cmbSkedCode.Text) < 3 Then
			Call Beep()
			IsValidSkedCode = False
			Call MsgBox(modGeneral.GetMultiString(1610), MsgBoxStyle.OKOnly, modGeneral.GetMultiString(1611))
			cmbSkedCode.Focus()
		End If
		
	End Function
	
	''' <summary>
	''' Fires for both the button being checked and the one being unchecked; only the checked one
	''' acts. It records the date type and redraws with no data, which selects the first month and
	''' day through DisplayDate's missing-value case.
	''' </summary>
	Private Sub optDate_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optDate.CheckedChanged
		
		If eventSender.Checked Then
			
			'+++++++++++++++++++++++++++++++++++++++++++++++
			'Sub: clsSkedFuncs8100.optDate_Click
			'Purpose: Process the optDate option click event
			'Arguments: none
			'Outputs: none
			'Dependencies: None
			'Modification history:
			
			'08/06/99  Added header
			'+++++++++++++++++++++++++++++++++++++++++++++++
			
			On Error Resume Next
			
			m_iSkedType = 1
			
			DisplayDate()
			
		End If
		
	End Sub
	
	''' <summary>
	''' Records the disabled type; cmdOK_Click then skips the code check, and Display returns an
	''' empty code.
	''' </summary>
	Private Sub optDisabled_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optDisabled.CheckedChanged
		
		If eventSender.Checked Then
			
			'+++++++++++++++++++++++++++++++++++++++++++++++
			'Sub: clsSkedFuncs8100.optDisabled_Click
			'Purpose: Process the optDisabled option click event
			'Arguments: none
			'Outputs: none
			'Dependencies: None
			'Modification history:
			
			'08/12/99  Added header
			'+++++++++++++++++++++++++++++++++++++++++++++++
			
			On Error Resume Next
			
			m_iSkedType = 0
			
			DisplayDisabled()
			
		End If
		
	End Sub
	
	''' <summary>
	''' Records the day-of-week type. DisplayDOW without a mask leaves the current day checks, and
	''' therefore m_iSkedDOW, unchanged.
	''' </summary>
	Private Sub optDOW_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optDOW.CheckedChanged
		
		If eventSender.Checked Then
			
			'+++++++++++++++++++++++++++++++++++++++++++++++
			'Sub: clsSkedFuncs8100.optDOW_Click
			'Purpose: Process the optDOW option click event
			'Arguments: none
			'Outputs: none
			'Dependencies: None
			'Modification history:
			
			'08/12/99  Added header
			'+++++++++++++++++++++++++++++++++++++++++++++++
			
			On Error Resume Next
			
			m_iSkedType = 2
			
			DisplayDOW()
			
		End If
		
	End Sub
	
	''' <summary>
	''' Keeps m_iSkedDOW in step with the boxes. BitPack0 is passed the mask, the box index as
	''' position, a width of 1 and the check state value (0 for unchecked, 1 for checked).
	''' </summary>
	Private Sub chkDOW_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDOW.CheckStateChanged
		Dim Index As Short = chkDOW.GetIndex(eventSender)
		
		'+++++++++++++++++++++++++++++++++++++++++++++++
		'Sub: frmSkedFuncs.chkDOW_CheckStateChanged
		'Purpose: Process the chkDOW check box click event
		'Arguments: none
		'Outputs: none
		'Dependencies: None
		'Modification history:
		
        '11/01/06  Original
		'+++++++++++++++++++++++++++++++++++++++++++++++
		
		On Error Resume Next
		
		' set the bit
		BitPack0(m_iSkedDOW, Index, 1, chkDOW(Index).CheckState)
		
	End Sub
	
	''' <summary>
	''' Selecting the whole text on entry lets the next key replace the value, since
	''' txtHour_KeyPress clears selected text before testing the key.
	''' </summary>
	Private Sub txtHour_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHour.Enter
		
		'+++++++++++++++++++++++++++++++++++++++++++++++
		'Sub: frmSkedFuncs.txtHour_Enter
		'Purpose: Process the txtHour  entry text click event
		'Arguments: none
		'Outputs: none
		'Dependencies: None
		'Modification history:
		
		'08/12/99  Added header
		'+++++++++++++++++++++++++++++++++++++++++++++++
		
		On Error Resume Next
		
		txtHour.SelectionStart = 0
		txtHour.SelectionLength = Len(txtHour.Text)
		
	End Sub
	
	''' <summary>
	''' Lets through digits that keep the hour at 23 or below, a * only into an empty or * box so
	''' that ** can be typed, and backspace. Any other key is dropped with a beep by marking it
	''' handled. With "2" in the box, 3 is accepted for 23 and 5 is refused because 25 exceeds 23.
	''' </summary>
	Private Sub txtHour_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtHour.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		'+++++++++++++++++++++++++++++++++++++++++++++++
		'Sub: frmSkedFuncs.txtHour_KeyPress
		'Purpose: Process the txtHour  entry text key press event
		'Arguments: none
		'Outputs: none
		'Dependencies: None
		'Modification history:
		
		'08/12/99  Added header
		'+++++++++++++++++++++++++++++++++++++++++++++++
		
		Dim iValue As Short
		
		On Error Resume Next
		
		' Any selected text is cleared first, so the new key is tested against an empty box; this
		' also clears a selection that covers only part of the text.
		If txtHour.SelectionLength > 0 Then
			txtHour.Text = ""
		End If
		
		If KeyAscii > 47 And KeyAscii < 58 And txtHour.Text <> "*" Then
			iValue = Val(txtHour.Text & Chr(KeyAscii))
			If iValue > 23 Then
				KeyAscii = 0
				Call Beep()
			End If
		ElseIf KeyAscii = 42 And (txtHour.Text = "*" Or txtHour.Text = "") Then 
			iValue = 24
		ElseIf KeyAscii <> 8 Then  'this is a backspace - put it through
			KeyAscii = 0
			Call Beep()
		End If
		
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
		
	End Sub
	
	''' <summary>
	''' Normalizes the hour to two characters: empty becomes 00, * becomes **, and a single digit
	''' such as 7 becomes 07.
	''' </summary>
	Private Sub txtHour_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHour.Leave
		
		'+++++++++++++++++++++++++++++++++++++++++++++++
		'Sub: frmSkedFuncs.txtHour_lost_focus
		'Purpose: Process the txtHour  lost focus event
		'Arguments: none
		'Outputs: none
		'Dependencies: None
		'Modification history:
		
		'08/12/99  Added header
		'+++++++++++++++++++++++++++++++++++++++++++++++
		
		On Error Resume Next
		
		If txtHour.Text = "" Then
			' Assigning the number 0 stores the text "0", which the padding below turns into "00".
			txtHour.Text = 0
		ElseIf txtHour.Text = "*" Then 
			txtHour.Text = "**"
		End If
		
		If Len(txtHour.Text) < 2 Then
			txtHour.Text = "0" & txtHour.Text
		End If
		
	End Sub
	
	''' <summary>
	''' Same whole-text selection as txtHour_Enter, so the next key replaces the minute value.
	''' </summary>
	Private Sub txtMinute_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMinute.Enter
		
		'+++++++++++++++++++++++++++++++++++++++++++++++
		'Sub: frmSkedFuncs.txtMinute_Enter
		'Purpose: Process the txtMinute  entry text click event
		'Arguments: none
		'Outputs: none
		'Dependencies: None
		'Modification history:
		
		'08/12/99  Added header
		'+++++++++++++++++++++++++++++++++++++++++++++++
		
		On Error Resume Next
		
		txtMinute.SelectionStart = 0
		txtMinute.SelectionLength = Len(txtMinute.Text)
		
	End Sub
	
	''' <summary>
	''' Same filter as txtHour_KeyPress with a limit of 59: with "5" in the box, 9 gives 59 and is
	''' accepted, while "6" followed by any digit is refused.
	''' </summary>
	Private Sub txtMinute_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtMinute.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		
		'+++++++++++++++++++++++++++++++++++++++++++++++
		'Sub: frmSkedFuncs.txtMinute_KeyPress
		'Purpose: Process the txtMinute  entry text key press event
		'Arguments: none
		'Outputs: none
		'Dependencies: None
		'Modification history:
		
		'08/12/99  Added header
		'+++++++++++++++++++++++++++++++++++++++++++++++
		
		Dim iValue As Short
		
		On Error Resume Next
		
		If txtMinute.SelectionLength > 0 Then
			txtMinute.Text = ""
		End If
		
		If KeyAscii > 47 And KeyAscii < 58 And txtMinute.Text <> "*" Then
			iValue = Val(txtMinute.Text & Chr(KeyAscii))
			If iValue > 59 Then
				KeyAscii = 0
				Call Beep()
			End If
		ElseIf KeyAscii = 42 And (txtMinute.Text = "*" Or txtMinute.Text = "") Then 
			iValue = 60
		ElseIf KeyAscii <> 8 Then   'this is a backspace - put it through
			KeyAscii = 0
			Call Beep()
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
		
	End Sub
	
	''' <summary>
	''' Same normalization as txtHour_Leave: empty becomes 00, * becomes **, and one digit is padded
	''' with 0.
	''' </summary>
	Private Sub txtMinute_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMinute.Leave
		
		'+++++++++++++++++++++++++++++++++++++++++++++++
		'Sub: frmSkedFuncs.txtMinute_Leave
		'Purpose: Process the txtMinute  entry text lost focus event
		'Arguments: none
		'Outputs: none
		'Dependencies: None
		'Modification history:
		
		'08/12/99  Added header
		'+++++++++++++++++++++++++++++++++++++++++++++++
		
		On Error Resume Next
		
		If txtMinute.Text = "" Then
			txtMinute.Text = 0
		ElseIf txtMinute.Text = "*" Then 
			txtMinute.Text = "**"
		End If
		If Len(txtMinute.Text) < 2 Then
			txtMinute.Text = "0" & txtMinute.Text
		End If
		
	End Sub
	
	''' <summary>
	''' Steps the focused time box up through 00, 01 and so on to the last value, then ** and back
	''' to 00. ** counts as the maximum (24 for hours, 60 for minutes): an hour of 23 steps to **
	''' because 23 + 1 equals 24, and ** steps to 00 because 24 + 1 exceeds it.
	''' </summary>
	Private Sub udTime_UpClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles udTime.UpClick
		
		'+++++++++++++++++++++++++++++++++++++++++++++++
		'Sub: frmSkedFuncs.udTime_UpClick
		'Purpose: Process the udTime  entry text click event
		'Arguments: none
		'Outputs: none
		'Dependencies: None
		'Modification history:
		
		'08/12/99  Added header
		'+++++++++++++++++++++++++++++++++++++++++++++++
		
		On Error Resume Next
		
		Dim iUDmax As Short
		Dim iUdMin As Short
		Dim iNewVal As Short
		
		' The spinner acts on whichever box has focus; any other focused control only beeps.
		Select Case Me.ActiveControl.Name
			Case "txtHour"
				iUDmax = 24
				iUdMin = 0
			Case "txtMinute"
				iUDmax = 60
				iUdMin = 0
			Case Else
				Call Beep()
				Exit Sub
		End Select
		
		' Get the value to test.
		If Me.ActiveControl.Text = "**" Then
			iNewVal = iUDmax
		Else
			iNewVal = Val(Me.ActiveControl.Text)
		End If
		
		' Test and increment.
		If iNewVal + 1 > iUDmax Then
			Me.ActiveControl.Text = VB6.Format(iUdMin, "00")
		ElseIf iNewVal + 1 = iUDmax Then 
			Me.ActiveControl.Text = "**"
		Else
			Me.ActiveControl.Text = VB6.Format(iNewVal + 1, "00")
		End If
		
	End Sub
	
	''' <summary>
	''' Steps down the same cycle in reverse: 00 goes to ** because -1 is below 0, and ** goes to 23
	''' for hours or 59 for minutes because it counts as the maximum.
	''' </summary>
	Private Sub udTime_DownClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles udTime.DownClick
		
		'+++++++++++++++++++++++++++++++++++++++++++++++
		'Sub: frmSkedFuncs.udTime_DownClick
		'Purpose: Process the udTime  entry text click event
		'Arguments: none
		'Outputs: none
		'Dependencies: None
		'Modification history:
		
		'08/12/99  Added header
		'+++++++++++++++++++++++++++++++++++++++++++++++
		
		On Error Resume Next
		
		Dim iUDmax As Short
		Dim iUdMin As Short
		Dim iNewVal As Short
		
		Select Case Me.ActiveControl.Name
			Case "txtHour"
				iUDmax = 24
				iUdMin = 0
			Case "txtMinute"
				iUDmax = 60
				iUdMin = 0
			Case Else
				Call Beep()
				Exit Sub
		End Select
		
		' Get the value to test.
		If Me.ActiveControl.Text = "**" Then
			iNewVal = iUDmax
		Else
			iNewVal = Val(Me.ActiveControl.Text)
		End If
		
		' Test and decrement.
		If iNewVal - 1 < iUdMin Then
			Me.ActiveControl.Text = "**"
		Else
			Me.ActiveControl.Text = VB6.Format(iNewVal - 1, "00")
		End If
		
	End Sub
	
	''' <summary>
	''' Validates the entries and hides the form only when they pass, so that ShowDialog in Display
	''' returns. On failure m_iStatus is 2 and the dialog stays open for correction.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		
		'+++++++++++++++++++++++++++++++++++++++++++++++
		'Sub: frmSkedFuncs.cmbOK_Click
		'Purpose: Process the cmbOK  entry text click event
		'Arguments: none
		'Outputs: none
		'Dependencies: None
		'Modification history:
		
		'08/12/99  Added header
		'   08/18/99  Added error handling (for validation)
		'+++++++++++++++++++++++++++++++++++++++++++++++
		
		On Error Resume Next
		
		' Starts as accepted; any failed check below downgrades it to 2.
		m_iStatus = 1
		
		If optDate.Checked Then
			If Not IsValidDate() Then
				m_iStatus = 2
			Else
                ' The validated date replaces the caller's data. For a day-of-week schedule the
                ' current mask replaces it, and for a disabled schedule m_vSkedData keeps the
                ' incoming value.
                m_vSkedData = m_sSkedDate
			End If
		ElseIf optDOW.Checked Then 
            m_vSkedData = m_iSkedDOW
		End If
		
		' The code check runs only for an enabled schedule whose date has passed, so at most one
		' message is shown per click.
		If Not optDisabled.Checked Then
			If m_iStatus = 1 Then
				If Not IsValidSkedCode() Then
					m_iStatus = 2
				End If
			End If
		End If
		
		If m_iStatus = 1 Then
			' changed padding with zeros from a key press event
			' to here to avoid activexe hang ups. The fact was
			' determined by testing that this was an acceptable
			' method of error control.
			If Len(txtHour.Text) < 2 Then
				txtHour.Text = "0" & txtHour.Text
			End If
			If Len(txtMinute.Text) < 2 Then
				txtMinute.Text = "0" & txtMinute.Text
			End If
			Me.Hide()
		End If
		
	End Sub
	
	''' <summary>
	''' Marks the dialog cancelled and hides it, so Display returns 1 and leaves the ByRef arguments
	''' untouched.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		
		'+++++++++++++++++++++++++++++++++++++++++++++++
		'Sub: frmSkedFuncs.cmbCancel_Click
		'Purpose: Process the cmbCancel  entry text click event
		'Arguments: none
		'Outputs: none
		'Dependencies: None
		'Modification history:
		
		'08/12/99  Added header
		'   08/18/99  Added error handling (for validation)
		'+++++++++++++++++++++++++++++++++++++++++++++++
		On Error Resume Next
		
		m_iStatus = 2
		Me.Hide()
		
	End Sub
	
	Private Sub Form_Initialize_Renamed()
		
		'+++++++++++++++++++++++++++++++++++++++++++++++
		'Sub: frmSkedFuncs.Form_Initialize
		'Purpose: Initialize variables used in the form
		'Arguments: none
		'Outputs: none
		'Dependencies: None
		'Modification history:
		
		'   08/12/99  Added header
		'+++++++++++++++++++++++++++++++++++++++++++++++
		
		On Error Resume Next
		
		' this routine should be modified to set to application specific
		' values.
		Call modGeneral.InitApplicationVariables()
		
	End Sub
	
	''' <summary>
	''' Centers the form on the primary screen by converting widths and heights to twips, halving
	''' the difference and converting back. Only X and Y are passed, so the size is kept. A
	''' 1024-pixel-wide screen and a 400-pixel-wide form give a left edge of 312.
	''' </summary>
	Private Sub frmSkedFuncs8112_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		On Error Resume Next
		
		
		Me.SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, System.Windows.Forms.BoundsSpecified.X Or System.Windows.Forms.BoundsSpecified.Y)
		
	End Sub
	
	''' <summary>
	''' Loads every caption from the localized string table. Display calls this first and later
	''' replaces the title with the version that includes the schedule number.
	''' </summary>
	Private Sub VBLM_SetProperties()
		
		' Setup the properties on the dialog
		On Error Resume Next
		
		Me.Text = modGeneral.GetMultiString(1519)
		fraCode.Text = modGeneral.GetMultiString(1265)
		fraTime.Text = modGeneral.GetMultiString(1520)
		lblHourMinDef.Text = modGeneral.GetMultiString(1521)
		chkTimeEdit.Text = modGeneral.GetMultiString(1522)
		fraDate.Text = modGeneral.GetMultiString(1523)
		lblMonthDayDef.Text = modGeneral.GetMultiString(1524)
		lblMonth.Text = modGeneral.GetMultiString(1155)
		lblDay.Text = modGeneral.GetMultiString(1154)
		cmdCancel.Text = modGeneral.GetMultiString(119)
		cmdOK.Text = modGeneral.GetMultiString(101)
		fraType.Text = modGeneral.GetMultiString(1525)
        optDisabled.Text = modGeneral.GetMultiString(1526)
        optDOW.Text = modGeneral.GetMultiString(1527)
        optDate.Text = modGeneral.GetMultiString(1528)
		fraDOW.Text = modGeneral.GetMultiString(1529)
        ' Day box captions are assigned from index 6 down to 0, each from its own string.
        chkDOW(6).Text = modGeneral.GetMultiString(1530)
        chkDOW(5).Text = modGeneral.GetMultiString(1531)
        chkDOW(4).Text = modGeneral.GetMultiString(1532)
        chkDOW(3).Text = modGeneral.GetMultiString(1533)
        chkDOW(2).Text = modGeneral.GetMultiString(1534)
        chkDOW(1).Text = modGeneral.GetMultiString(1535)
        chkDOW(0).Text = modGeneral.GetMultiString(1536)
		
		On Error GoTo 0
		
	End Sub
End Class
