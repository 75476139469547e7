' A modal dialog for editing one relay output setting, which the caller passes in as a type, an
' option and a hex data string. Display loads those values into the controls, shows the dialog,
' and on OK writes them back through its ByRef arguments. Changing the selection in cmbType
' rebuilds the option and function lists and picks one editor: the function combo, the numeric
' function box with its spinner, or the follow-zone box. Entries in the security collection passed
' to Display hide or disable each part of the dialog. Two fields carry state between handlers:
' m_bAllowUpdate controls whether zone text is validated, and m_iFunction holds the function value
' across locking and unlocking.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports NET_RpsTLB
Friend Class frmOctalRelays7400
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Registers the default instance before the designer code runs. If DefInstance is building the
	''' form, this instance is stored; otherwise the first instance of the start-up form type is
	''' stored. Form_Initialize_Renamed runs after InitializeComponent, so the controls already
	''' exist when it runs.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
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
		Form_Initialize_Renamed()
	End Sub
	
	Private Shared m_vb6FormDefInstance As frmOctalRelays7400
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Creates a new form lazily when none exists or the old one was disposed. The flag set around
	''' the constructor makes New store that instance.
	''' </summary>
	Public Shared Property DefInstance() As frmOctalRelays7400
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmOctalRelays7400()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
	'Relay outout 7400 (octal)
	'option is also used to set default selection
	
	Private m_iStatus As Short
	Private m_iFunction As Short
	Private m_sZone As String
	Private m_bAllowUpdate As Boolean
	Private m_SecurityLevels As Microsoft.VisualBasic.Collection
	
	''' <summary>
	''' The arguments are in/out: vData arrives as a hex string and is returned as a
	''' two-digit-or-longer hex string. Returns 0 for OK, 1 for cancel or a closed window, and
	''' Err.Number if an error is raised.
	''' </summary>
	Public Function Display(ByRef vName As Object, ByRef vType As Object, ByRef vOption As Object, ByRef vData As Object, ByRef SecurityLevels As Object) As Object
		On Error GoTo ErrorHandler
		VBLM_SetProperties()
		
		' Must be assigned before cmbType is set below, because the SelectedIndexChanged handler
		' reads these levels.
		m_SecurityLevels = SecurityLevels
		
		InitTypes()
		' Turns the hex text into a number, for example "0C" becomes 12.
		vData = Val("&H" & vData)
		' For type 1, stored codes above 9 sit one above the list index. For example, stored 12
		' selects index 11, and the save step below adds the 1 back.
		If vType = 1 And vData > 9 Then
			vData = vData - 1
		End If
		' Setting this fires cmbType_SelectedIndexChanged, which fills cmbOption and cmbFunction,
		' so the option and function indexes set after it land in lists that are already
		' populated.
		cmbType.SelectedIndex = CShort(vType)
		cmbOption.SelectedIndex = CShort(vOption)
		
		Select Case cmbType.SelectedIndex
			Case 0, 1, 2
				cmbFunction.SelectedIndex = CShort(vData)
				' Checking fires chkDisabled_CheckStateChanged, which locks and clears txtFunction
				' because this type does not use it.
				chkDisabled.CheckState = System.Windows.Forms.CheckState.Checked
				If m_SecurityLevels.Item("AuthorityLevel").ViewLevel < m_SecurityLevels.Item("Output Follows").ViewLevel Then
					lblFunction.Visible = False
					cmbFunction.Visible = False
				End If
				If m_SecurityLevels.Item("AuthorityLevel").EditLevel < m_SecurityLevels.Item("Output Follows").EditLevel Then
					lblFunction.Enabled = False
					cmbFunction.Enabled = False
				End If
			Case 3
				cmbFunction.SelectedIndex = 0
				txtFunction.Text = vData
				' A function value of 0 is shown as disabled. Checking the box locks txtFunction
				' and moves its value into m_iFunction.
				If CShort(vData) = 0 Then
					chkDisabled.CheckState = System.Windows.Forms.CheckState.Checked
				End If
				If m_SecurityLevels.Item("AuthorityLevel").ViewLevel < m_SecurityLevels.Item("Function").ViewLevel Then
					lblFunction.Visible = False
					txtFunction.Visible = False
					udFunction.Visible = False
					chkDisabled.Visible = False
				End If
				If m_SecurityLevels.Item("AuthorityLevel").EditLevel < m_SecurityLevels.Item("Function").EditLevel Then
					lblFunction.Enabled = False
					txtFunction.Enabled = False
					udFunction.Enabled = False
					chkDisabled.Enabled = False
				End If
			Case 4
				cmbFunction.SelectedIndex = 0
				' m_bAllowUpdate is still False here, so this text is not validated; m_sZone is
				' seeded by hand so that a later invalid edit reverts to the loaded zone.
				txtFollowZone.Text = vData
				m_sZone = txtFollowZone.Text
				chkDisabled.CheckState = System.Windows.Forms.CheckState.Checked
				If m_SecurityLevels.Item("AuthorityLevel").ViewLevel < m_SecurityLevels.Item("Follows Zone").ViewLevel Then
					lblFunction.Visible = False
					txtFollowZone.Visible = False
				End If
				If m_SecurityLevels.Item("AuthorityLevel").EditLevel < m_SecurityLevels.Item("Follows Zone").EditLevel Then
					lblFunction.Enabled = False
					txtFollowZone.Enabled = False
				End If
		End Select
		' From here on, edits to txtFollowZone are validated and capped.
		m_bAllowUpdate = True
		Dim vLevel As ISecurity
		Dim sCaption As String
        ' Every entry is compared against AuthorityLevel. Only the entries named "Type" and
        ' "Options" change controls in this loop; the per-type entries were handled above.
        For x As Short = 1 To m_SecurityLevels.Count
            vLevel = m_SecurityLevels.Item(x)
            If m_SecurityLevels.Item("AuthorityLevel").ViewLevel < vLevel.ViewLevel Then
                Select Case vLevel.PropertyName
                    Case "Type"
                        lblType.Visible = False
                        cmbType.Visible = False
                    Case "Options"
                        lblOption.Visible = False
                        cmbOption.Visible = False
                End Select
            End If
            If m_SecurityLevels.Item("AuthorityLevel").EditLevel < vLevel.EditLevel Then
                Select Case vLevel.PropertyName
                    Case "Type"
                        lblType.Enabled = False
                        cmbType.Enabled = False
                    Case "Options"
                        lblOption.Enabled = False
                        cmbOption.Enabled = False
                End Select
            End If
        Next x
		' The title comes from a template with an ITEM placeholder filled from vName, replacing
		' the generic title set in VBLM_SetProperties.
		sCaption = GetMultiString(1192)
		sCaption = ReplaceVariable(sCaption, "ITEM", CStr(vName))
		Text = sCaption
		
		' Blocks until OK or Cancel hides the form. m_iStatus is then 1 or 2, or still 0 if the
		' window was closed another way.
		ShowDialog()
		
		If m_iStatus = 1 Then
			vType = cmbType.SelectedIndex
			vOption = cmbOption.SelectedIndex
			Select Case cmbType.SelectedIndex
				Case 0, 1, 2
					' The combo index itself is the stored value, converted to a number.
					vData = Val(CStr(cmbFunction.SelectedIndex))
				Case 3
					vData = Val(txtFunction.Text)
				Case 4
					vData = Val(txtFollowZone.Text)
			End Select
			' Reverses the type 1 shift made on entry. For example, index 11 is saved as 12.
			If vType = 1 And vData > 9 Then
				vData = vData + 1
			End If
			' Hex gives uppercase digits with no prefix, and one-digit results are padded. For
			' example, 5 becomes "05" and zone 200 becomes "C8".
			vData = Hex(vData)
			If Len(vData) = 1 Then vData = "0" & vData
			Display = CShort(0)
		Else
			Display = CShort(1)
		End If
		
' Both the normal path and ErrorHandler end here. The form releases its references, including the
' shared globals, and closes, so this instance is not reused.
Cancel_Renamed: 
		On Error Resume Next
        vLevel = Nothing
		m_SecurityLevels = Nothing
		gDbObj = Nothing
		gErrObj = Nothing
		gString = Nothing
		Close()
		Exit Function
		
ErrorHandler: 
		Display = Err.Number
		Resume Cancel_Renamed
		Resume
	End Function
	
	''' <summary>
	''' The insert positions are the type codes that every Select Case in this form tests, 0 through
	''' 4.
	''' </summary>
	Private Sub InitTypes()
		On Error Resume Next
		With cmbType
			.Items.Clear()
			.Items.Insert(0, GetMultiString(513))
			.Items.Insert(1, GetMultiString(1193))
			.Items.Insert(2, GetMultiString(1046))
			.Items.Insert(3, GetMultiString(1194))
			.Items.Insert(4, GetMultiString(1195))
		End With
	End Sub
	
	''' <summary>
	''' Keeps the previous option selection where it still exists. For example, index 7 under type 4
	''' becomes 3 after switching to type 1, which has four entries. Type 0 gets only the first
	''' entry and leaves the label text unchanged.
	''' </summary>
	Private Sub InitOptions()
		On Error Resume Next
		Dim iIndex As Short
		With cmbOption
			iIndex = .SelectedIndex
			.Items.Clear()
			.Items.Insert(0, GetMultiString(513))
			Select Case cmbType.SelectedIndex
				Case 1, 2, 3
					lblOption.Text = GetMultiString(1190)
					.Items.Insert(1, GetMultiString(1196))
					.Items.Insert(2, GetMultiString(1197))
					.Items.Insert(3, GetMultiString(1198))
				Case 4
					lblOption.Text = GetMultiString(1199)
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
			End Select
			' An index of -1 (nothing selected) stays -1, because the list always has at least one
			' entry.
			If .Items.Count <= iIndex Then iIndex = .Items.Count - 1
			.SelectedIndex = iIndex
		End With
	End Sub
	
	''' <summary>
	''' Type 1 offers 13 entries and type 2 offers 14; each is shown only when AuthorityLevel meets
	''' the "Output Follows" view level. The other types get a single hidden entry. The previous
	''' index is clamped as in InitOptions.
	''' </summary>
	Private Sub InitFunctions()
		On Error Resume Next
		Dim iIndex As Short
		With cmbFunction
			iIndex = .SelectedIndex
			.Items.Clear()
			Select Case cmbType.SelectedIndex
				Case 1
					.Items.Insert(0, GetMultiString(1212))
					.Items.Insert(1, GetMultiString(1213))
					.Items.Insert(2, GetMultiString(1214))
					.Items.Insert(3, GetMultiString(1215))
					.Items.Insert(4, GetMultiString(1216))
					.Items.Insert(5, GetMultiString(1217))
					.Items.Insert(6, GetMultiString(1218))
					.Items.Insert(7, GetMultiString(1219))
					.Items.Insert(8, GetMultiString(1220))
					.Items.Insert(9, GetMultiString(1221))
					.Items.Insert(10, GetMultiString(1222))
					.Items.Insert(11, GetMultiString(1223))
					.Items.Insert(12, GetMultiString(1224))
					.Visible = m_SecurityLevels.Item("AuthorityLevel").ViewLevel >= m_SecurityLevels.Item("Output Follows").ViewLevel
				Case 2
					.Items.Insert(0, GetMultiString(513))
					.Items.Insert(1, GetMultiString(1225))
					.Items.Insert(2, GetMultiString(1226))
					.Items.Insert(3, GetMultiString(1227))
					.Items.Insert(4, GetMultiString(1228))
					.Items.Insert(5, GetMultiString(1229))
					.Items.Insert(6, GetMultiString(1230))
					.Items.Insert(7, GetMultiString(1231))
					.Items.Insert(8, GetMultiString(1232))
					.Items.Insert(9, GetMultiString(1233))
					.Items.Insert(10, GetMultiString(1234))
					.Items.Insert(11, GetMultiString(1235))
					.Items.Insert(12, GetMultiString(1236))
					.Items.Insert(13, GetMultiString(1237))
					.Visible = m_SecurityLevels.Item("AuthorityLevel").ViewLevel >= m_SecurityLevels.Item("Output Follows").ViewLevel
				Case 0, 3, 4
					.Items.Insert(0, GetMultiString(513))
					.Visible = False
			End Select
			If .Items.Count <= iIndex Then iIndex = .Items.Count - 1
			.SelectedIndex = iIndex
		End With
	End Sub
	
	''' <summary>
	''' Editor for types 0 to 2. It runs after InitFunctions, so for type 0 the combo's visibility
	''' comes from these security levels rather than the False set there.
	''' </summary>
	Private Sub SetOtherType()
		On Error Resume Next
		Dim bVisible As Boolean = True
		bVisible = m_SecurityLevels.Item("AuthorityLevel").ViewLevel >= m_SecurityLevels.Item("Output Follows").ViewLevel
		lblFunction.Visible = bVisible
		cmbFunction.Visible = bVisible
		lblFunction.Enabled = m_SecurityLevels.Item("AuthorityLevel").EditLevel >= m_SecurityLevels.Item("Output Follows").EditLevel
		cmbFunction.Enabled = lblFunction.Enabled
		txtFollowZone.Visible = False
		txtFunction.Visible = False
		udFunction.Visible = False
		chkDisabled.Visible = False
		lblFunction.Text = GetMultiString(1238)
	End Sub
	
	''' <summary>
	''' Editor for type 3: the numeric box, its spinner and the disabled check box, all controlled
	''' by the "Function" levels.
	''' </summary>
	Private Sub SetFunctionType()
		On Error Resume Next
		Dim bVisible As Boolean = True
		bVisible = m_SecurityLevels.Item("AuthorityLevel").ViewLevel >= m_SecurityLevels.Item("Function").ViewLevel
		lblFunction.Visible = bVisible
		txtFunction.Visible = bVisible
		udFunction.Visible = bVisible
		chkDisabled.Visible = bVisible
		lblFunction.Enabled = m_SecurityLevels.Item("AuthorityLevel").EditLevel >= m_SecurityLevels.Item("Function").EditLevel
		txtFunction.Enabled = lblFunction.Enabled
		udFunction.Enabled = lblFunction.Enabled
		chkDisabled.Enabled = lblFunction.Enabled
		txtFollowZone.Visible = False
		cmbFunction.Visible = False
		lblFunction.Text = GetMultiString(1239)
	End Sub
	
	''' <summary>
	''' Editor for type 4: only the zone text box, controlled by the "Follows Zone" levels.
	''' </summary>
	Private Sub SetZoneType()
		On Error Resume Next
		Dim bVisible As Boolean = True
		bVisible = m_SecurityLevels.Item("AuthorityLevel").ViewLevel >= m_SecurityLevels.Item("Follows Zone").ViewLevel
		lblFunction.Visible = bVisible
		txtFollowZone.Visible = bVisible
		lblFunction.Enabled = m_SecurityLevels.Item("AuthorityLevel").EditLevel >= m_SecurityLevels.Item("Follows Zone").EditLevel
		txtFollowZone.Enabled = lblFunction.Enabled
		txtFunction.Visible = False
		udFunction.Visible = False
		chkDisabled.Visible = False
		cmbFunction.Visible = False
		lblFunction.Text = GetMultiString(1240)
	End Sub
	
	''' <summary>
	''' True greys the box, saves its text into m_iFunction and empties it. False restores white and
	''' puts m_iFunction back, raising 0 to 1; for example, a box locked at "0" comes back as "1".
	''' </summary>
	Private WriteOnly Property LockControl(ByVal txt As System.Windows.Forms.TextBox) As Boolean
		Set(ByVal Value As Boolean)
			Const vLocked As Integer = -2147483637
			Dim vUnlocked As System.Drawing.Color = System.Drawing.Color.White
			On Error Resume Next
			' Blocks txtFollowZone_TextChanged while the text changes. m_bAllowUpdate starts
			' False, so zone edits are checked only after this property or Display turns it on.
			m_bAllowUpdate = False
			With txt
				If Value = True Then
					.BackColor = System.Drawing.ColorTranslator.FromOle(vLocked)
					m_iFunction = .Text
					.Text = ""
				Else
					.BackColor = vUnlocked
					If m_iFunction = 0 Then
						m_iFunction = 1
					End If
					.Text = m_iFunction
				End If
				.Enabled = Not Value
			End With
			m_bAllowUpdate = True
		End Set
	End Property
	
	''' <summary>
	''' Accepts only decimal digits; an empty string passes. On the first other character it beeps
	''' and returns False.
	''' </summary>
	Private Function IsValid(ByRef sText As String) As Boolean
        Dim sChar As String
        Dim sCharAllowed As String
        Dim bFound As Boolean
		IsValid = False
		On Error Resume Next
		For x As Short = 1 To Len(sText)
			sChar = Mid(sText, x, 1)
			bFound = False
			For i As Short = 1 To Len("0123456789")
				sCharAllowed = Mid("0123456789", i, 1)
				If sChar = sCharAllowed Then
					bFound = True
					Exit For
				End If
			Next i
			If bFound = False Then
				Beep()
				Exit Function
			End If
		Next x
		IsValid = True
	End Function
	
	''' <summary>
	''' Invalid text is replaced with the last good value in m_sZone. Numbers above 248 are forced
	''' to "248", with the flag off so the change does not re-enter. For example, typing 300 leaves
	''' m_sZone at "300" and shows "248".
	''' </summary>
	Private Sub txtFollowZone_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFollowZone.TextChanged
		On Error Resume Next
		With txtFollowZone
			If m_bAllowUpdate = False Then Exit Sub
			If IsValid(.Text) = False Then
				.Text = m_sZone
			Else
				m_sZone = txtFollowZone.Text
				If Val(txtFollowZone.Text) > 248 Then
					m_bAllowUpdate = False
					txtFollowZone.Text = "248"
					m_bAllowUpdate = True
				End If
			End If
		End With
	End Sub
	
	''' <summary>
	''' The order matters: the lists are rebuilt first, and the Set routine runs last so its
	''' visibility choices win.
	''' </summary>
	Private Sub cmbType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbType.SelectedIndexChanged
		On Error Resume Next
		InitOptions()
		InitFunctions()
		Select Case cmbType.SelectedIndex
			Case 0, 1, 2
				SetOtherType()
			Case 3
				SetFunctionType()
			Case 4
				SetZoneType()
		End Select
	End Sub
	
	''' <summary>
	''' Checked locks txtFunction; unchecked restores it from m_iFunction.
	''' </summary>
	Private Sub chkDisabled_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDisabled.CheckStateChanged
		On Error Resume Next
		LockControl(txtFunction) = chkDisabled.CheckState = System.Windows.Forms.CheckState.Checked
	End Sub
	
	''' <summary>
	''' Any spinner change unchecks the disabled box, which unlocks txtFunction with a value of at
	''' least 1.
	''' </summary>
	Private Sub udFunction_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles udFunction.Change
		On Error Resume Next
		chkDisabled.CheckState = System.Windows.Forms.CheckState.Unchecked
	End Sub
	
	''' <summary>
	''' Because m_iFunction is shared with LockControl, the combo selection also becomes the value
	''' txtFunction shows when it is next unlocked.
	''' </summary>
	Private Sub cmbFunction_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFunction.SelectedIndexChanged
		On Error Resume Next
		m_iFunction = cmbFunction.SelectedIndex
	End Sub
	
	''' <summary>
	''' The arrow keys step the spinner within its Min and Max. Each step fires udFunction_Change,
	''' which clears the disabled state.
	''' </summary>
	Private Sub txtFunction_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtFunction.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		On Error Resume Next
		With udFunction
			Select Case KeyCode
				Case System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Right
					If .Value < .Max Then .Value = .Value + 1
				Case System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Left
					If .Value > .Min Then .Value = .Value - 1
			End Select
		End With
	End Sub
	
	''' <summary>
	''' Hides rather than closes, so ShowDialog returns and Display can still read the controls.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		On Error Resume Next
		m_iStatus = 2
        Me.Hide()
	End Sub
	
	''' <summary>
	''' Status 1 is the only value that makes Display write results back.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		On Error Resume Next
		m_iStatus = 1
        Me.Hide()
	End Sub
	
	Private Sub Form_Initialize_Renamed()
		On Error Resume Next
		InitApplicationVariables()
	End Sub
	
	Private Sub frmOctalRelays7400_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		On Error Resume Next
		' Centres the form on the primary screen by converting through twips; only X and Y are
		' applied, so the size is unchanged.
		Me.SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, System.Windows.Forms.BoundsSpecified.X Or System.Windows.Forms.BoundsSpecified.Y)
	End Sub
	
	''' <summary>
	''' Sets the localized default captions. Display later replaces the title, and the Set routines
	''' replace the function label.
	''' </summary>
	Private Sub VBLM_SetProperties()
		On Error Resume Next
		Text = GetMultiString(1189)
		chkDisabled.Text = GetMultiString(164)
		cmdCancel.Text = GetMultiString(119)
		cmdOK.Text = GetMultiString(101)
		lblOption.Text = GetMultiString(1190)
		lblFunction.Text = GetMultiString(1191)
		lblType.Text = GetMultiString(234)
		On Error GoTo 0
	End Sub
End Class
