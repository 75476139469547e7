Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility.VB6.Support
Friend Class frmOnboardOutputs7400
	Inherits System.Windows.Forms.Form
	
	Private Shared m_vb6FormDefInstance As frmOnboardOutputs7400
	Private Shared m_InitializingDefInstance As Boolean
	
	Private m_iStatus As Short
	Private m_iOutput As Short
	
	Private m_SecurityLevels As Collection
	
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' EntryPoint is Nothing when no entry point exists. The empty Catch then leaves
				' the default instance unset.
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
	
	''' <summary>
	''' Recreates the default instance if it was never made or has been disposed. The flag makes the
	''' constructor register the new form.
	''' </summary>
	Public Shared Property DefInstance() As frmOnboardOutputs7400
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmOnboardOutputs7400()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	''' <summary>
	''' Shows the dialog and writes the chosen type and option back through vType and vOption.
	''' Returns 0 on OK, 1 on Cancel, or the error number if any step fails. On Cancel or error the
	''' ByRef values are not written back.
	''' </summary>
	Public Function Display(ByRef vName As Object, ByRef vType As Object, ByRef vOption As Object, ByRef SecurityLevels As Object) As Integer
		On Error GoTo L4
		VBLM_SetProperties()
		
		m_SecurityLevels = SecurityLevels
		' Caller types 13 and 14 are shifted down one to match the combo positions. 13 is tested
		' before 14 so that 14 becomes 13 and is not shifted a second time to 12.
		Dim vTypeIn As Object = vType
		If vTypeIn = 13 Then
			'UPGRADE_WARNING: Couldn't resolve default property of object vType. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			vTypeIn = 12
		End If
		If vTypeIn = 14 Then
			'UPGRADE_WARNING: Couldn't resolve default property of object vType. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			vTypeIn = 13
		End If
		' Items must be inserted before SelectedIndex is set. A value outside 0 to 13 raises an
		' error and goes to L4.
		InitTypes()
		' Setting the index raises SelectedIndexChanged, which runs InitOptions and relabels the
		' options. For index 13, it also checks option 0.
		cmbType.SelectedIndex = CShort(vTypeIn)
		' Runs after the combo so the caller's option overrides any check that InitOptions made.
		optOption(vOption).Checked = True
		
		Dim vSecurity As NET_RpsTLB.ISecurity
		
		Dim intCount As Short
		With m_SecurityLevels
			' Collection indexes start at 1. The "AuthorityLevel" entry is also visited, but it is
			' compared with itself, so it never hides or disables anything.
			For intCount = 1 To .Count
				vSecurity = .Item(intCount)
				' If the user's view level is below the property's view level, the property is
				' hidden. If the edit level is below, the property stays visible but is locked.
				If m_SecurityLevels.Item("AuthorityLevel").ViewLevel < vSecurity.ViewLevel Then
					Select Case vSecurity.PropertyName
						Case "Output Follows"
							lblOutputFollows.Visible = False
							cmbType.Visible = False
						Case "Options"
							fraOptions.Visible = False
					End Select
				End If
				If m_SecurityLevels.Item("AuthorityLevel").EditLevel < vSecurity.EditLevel Then
					Select Case vSecurity.PropertyName
						Case "Output Follows"
							lblOutputFollows.Enabled = False
							cmbType.Enabled = False
						Case "Options"
							fraOptions.Enabled = False
					End Select
				End If
			Next 
		End With
		'create the Dialog caption
		Dim sCaption As String
		sCaption = GetMultiString(1192)
		sCaption = ReplaceVariable(sCaption, "ITEM", vName)
		Me.Text = sCaption
		
		
		' Returns when OK or Cancel calls Hide. m_iStatus tells which button was used.
		ShowDialog()
		
		If m_iStatus = 1 Then
			'UPGRADE_WARNING: Couldn't resolve default property of object vType. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			vType = cmbType.SelectedIndex
			
			'UPGRADE_WARNING: Couldn't resolve default property of object vOption. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			vOption = m_iOutput
			' Undoes the input shift: combo index 12 returns as type 13 and index 13 as type 14.
			' Type 14 always returns option 1, whatever was checked.
			If vType = 12 Then
				'UPGRADE_WARNING: Couldn't resolve default property of object vType. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				vType = 13
			ElseIf vType = 13 Then 
				'UPGRADE_WARNING: Couldn't resolve default property of object vType. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				vType = 14
				'UPGRADE_WARNING: Couldn't resolve default property of object vOption. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				vOption = 1
			End If
			Display = 0
		Else
			Display = 1
		End If
		
' Cleanup runs on success and on error. Resume Next keeps a cleanup failure from replacing the
' result already set.
L3: 
		On Error Resume Next
		
		vSecurity = Nothing
		m_SecurityLevels = Nothing
		' These shared objects are cleared each time the dialog finishes.
		gDbObj = Nothing
		gErrObj = Nothing
		gString = Nothing
		Me.Close()
		Exit Function
L4: 
		Display = Err.Number
		Resume L3
		Resume
	End Function
	
	
	Private Sub InitTypes()
		
		On Error Resume Next
		
		With cmbType
			' Each item's position is the type code that is selected and returned, so the order
			' must not change.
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
	
	''' <summary>
	''' Relabels the five options for the selected source. Type 13 allows only option 0, and option
	''' 4 is shown only for type 10.
	''' </summary>
	Private Sub InitOptions()
		
		On Error Resume Next
		
		
		Dim iOptionEnable As Short
		Select Case cmbType.SelectedIndex
			Case 3
				iOptionEnable = 1
				OptEnableDisable(iOptionEnable)
				'UPGRADE_WARNING: Couldn't resolve default property of object optOption(0). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optOption(0).Text = GetMultiString(513)
				'UPGRADE_WARNING: Couldn't resolve default property of object optOption(1). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optOption(1).Text = GetMultiString(1254)
				'UPGRADE_WARNING: Couldn't resolve default property of object optOption(2). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optOption(2).Text = GetMultiString(1255)
				'UPGRADE_WARNING: Couldn't resolve default property of object optOption(3). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optOption(3).Text = GetMultiString(1256)
			' Checks option 0 before locking the others, so the output can never stay on a
			' disabled choice.
			Case 13
				iOptionEnable = 0
				OptEnableDisable(iOptionEnable)
				'UPGRADE_WARNING: Couldn't resolve default property of object optOption(0). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optOption(0).Text = GetMultiString(1261)
				
				optOption(0).Checked = True
				'UPGRADE_WARNING: Couldn't resolve default property of object optOption(1). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optOption(1).Text = GetMultiString(1246)
				'UPGRADE_WARNING: Couldn't resolve default property of object optOption(2). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optOption(2).Text = GetMultiString(1243)
				'UPGRADE_WARNING: Couldn't resolve default property of object optOption(3). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optOption(3).Text = GetMultiString(1245)
				'UPGRADE_WARNING: Couldn't resolve default property of object optOption(1). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optOption(1).Enabled = False
				'UPGRADE_WARNING: Couldn't resolve default property of object optOption(2). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optOption(2).Enabled = False
				'UPGRADE_WARNING: Couldn't resolve default property of object optOption(3). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optOption(3).Enabled = False
				'UPGRADE_WARNING: Couldn't resolve default property of object optOption(4). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optOption(4).Enabled = False
			Case 10
				iOptionEnable = 1
				OptEnableDisable(iOptionEnable)
				'UPGRADE_WARNING: Couldn't resolve default property of object optOption(0). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optOption(0).Text = GetMultiString(513)
				'UPGRADE_WARNING: Couldn't resolve default property of object optOption(1). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optOption(1).Text = GetMultiString(1257)
				'UPGRADE_WARNING: Couldn't resolve default property of object optOption(2). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optOption(2).Text = GetMultiString(1258)
				'UPGRADE_WARNING: Couldn't resolve default property of object optOption(3). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optOption(3).Text = GetMultiString(1259)
				'UPGRADE_WARNING: Couldn't resolve default property of object optOption(4). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optOption(4).Text = GetMultiString(1260)
			Case Else
				iOptionEnable = 1
				OptEnableDisable(iOptionEnable)
				'UPGRADE_WARNING: Couldn't resolve default property of object optOption(0). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optOption(0).Text = GetMultiString(513)
				'UPGRADE_WARNING: Couldn't resolve default property of object optOption(1). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optOption(1).Text = GetMultiString(1261)
				'UPGRADE_WARNING: Couldn't resolve default property of object optOption(2). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optOption(2).Text = GetMultiString(1262)
				'UPGRADE_WARNING: Couldn't resolve default property of object optOption(3). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optOption(3).Text = GetMultiString(1263)
		End Select
		
		
		' Option 4 exists only for type 10. If a hidden option 4 is still checked, the selection
		' moves to option 3 so the returned value stays visible.
		With optOption(4)
			.Visible = (cmbType.SelectedIndex = 10)
			If cmbType.SelectedIndex <> 10 And .Checked = True Then
				'UPGRADE_WARNING: Couldn't resolve default property of object optOption(3). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optOption(3).Checked = True
			End If
		End With
	End Sub
	
	''' <summary>
	''' 0 disables options 1 to 4, and any other value enables them. Option 0 is never changed, so
	''' one choice is always available.
	''' </summary>
	Private Sub OptEnableDisable(ByRef iOption As Short)
		
		If iOption = 0 Then
			'UPGRADE_WARNING: Couldn't resolve default property of object optOption(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			optOption(1).Enabled = False
			'UPGRADE_WARNING: Couldn't resolve default property of object optOption(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			optOption(2).Enabled = False
			'UPGRADE_WARNING: Couldn't resolve default property of object optOption(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			optOption(3).Enabled = False
			'UPGRADE_WARNING: Couldn't resolve default property of object optOption(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			optOption(4).Enabled = False
		Else
			'UPGRADE_WARNING: Couldn't resolve default property of object optOption(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			optOption(1).Enabled = True
			'UPGRADE_WARNING: Couldn't resolve default property of object optOption(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			optOption(2).Enabled = True
			'UPGRADE_WARNING: Couldn't resolve default property of object optOption(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			optOption(3).Enabled = True
			'UPGRADE_WARNING: Couldn't resolve default property of object optOption(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			optOption(4).Enabled = True
		End If
		
	End Sub
	
	Private Sub cmbType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbType.SelectedIndexChanged
		
		On Error Resume Next
		
		InitOptions()
		
	End Sub
	
	
	
	''' <summary>
	''' Fires for both the button being cleared and the one being set. Only the checked button
	''' updates m_iOutput, which is the value Display returns.
	''' </summary>
	Private Sub optOption_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optOption.CheckedChanged
		If eventSender.Checked Then
			Dim Index As Short = optOption.GetIndex(eventSender)
			On Error Resume Next
			m_iOutput = Index
		End If
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		
		On Error Resume Next
		
		' 2 means cancelled. Any value other than 1 makes Display return 1.
		m_iStatus = 2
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
	
	Private Sub frmOnboardOutputs7400_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		On Error Resume Next
		
		
		' Centres the form on the primary screen. Width and height of 0 are ignored because only X
		' and Y are specified.
		Me.SetBounds(TwipsToPixelsX((PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) - PixelsToTwipsX(Me.Width)) / 2), TwipsToPixelsY((PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) - PixelsToTwipsY(Me.Height)) / 2), 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)
		
	End Sub
	
	Private Sub VBLM_SetProperties()
		
		On Error Resume Next
		
		Me.Text = GetMultiString(1241)
		
		cmdOK.Text = GetMultiString(101)
		cmdCancel.Text = GetMultiString(119)
		
		fraOptions.Text = GetMultiString(1242)
		'UPGRADE_WARNING: Couldn't resolve default property of object optOption(2).Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		optOption(2).Text = GetMultiString(1243)
		'UPGRADE_WARNING: Couldn't resolve default property of object optOption(4).Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		optOption(4).Text = GetMultiString(1244)
		'UPGRADE_WARNING: Couldn't resolve default property of object optOption(3).Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		optOption(3).Text = GetMultiString(1245)
		'UPGRADE_WARNING: Couldn't resolve default property of object optOption(1).Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		optOption(1).Text = GetMultiString(1246)
		'UPGRADE_WARNING: Couldn't resolve default property of object optOption(0).Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		optOption(0).Text = GetMultiString(513)
		
		lblOutputFollows.Text = GetMultiString(1247)
		
		On Error GoTo 0
	End Sub
	
End Class
