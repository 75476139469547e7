' Lets the user pick a pulse count and a time window, then writes the choices back through
' Display's by-reference arguments. Display applies security levels, fills the count list and then
' the time list, and blocks on ShowDialog. OK and Cancel only set a status and hide the form, so
' Display can still read the selections. Changing the count selection refills the time list
' through the same routine.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class frmPulseCount6412
	Inherits System.Windows.Forms.Form
	
	' PURPOSE: Sets the pulse count and pulse count times.
	
	Private m_iStatus As Short
	Private m_SecurityLevels As VB.Collection
	
	''' <summary>
	''' Kept in fields so the time list can be rebuilt from the selection-change handler, which has
	''' no interval arguments.
	''' </summary>
	Private INTERVAL_1 As Short
	Private INTERVAL_2 As Short
	
	Private Sub InitPulseCount(ByRef Interval1 As Object, ByRef Interval2 As Object, ByRef iCbPulseCntIndx As Object)
		
		On Error Resume Next
		
		Dim szList As String
		Dim i As Short
		
		With cbPulseCount
			.Items.Clear()
			
			szList = GetMultiString(1468)
			szList = ReplaceVariable(szList, "INTERVAL", CStr(Interval1))
			cbPulseCount.Items.Add((szList))
			szList = GetMultiString(1468)
			szList = ReplaceVariable(szList, "INTERVAL", CStr(Interval2))
			cbPulseCount.Items.Add((szList))
			
			szList = GetMultiString(1470)
			For i = 2 To 15
				cbPulseCount.Items.Add((ReplaceVariable(szList, "COUNT", CStr(i))))
			Next 
			
			' Count values 0 and 1 sit at list indexes 1 and 0, since the first entry shows
			' Interval1; values 2 to 15 share their index. Example: a stored count of 1 selects
			' index 0.
			Select Case iCbPulseCntIndx
				Case 0
					iCbPulseCntIndx = 1
				Case 1
					iCbPulseCntIndx = 0
				Case Else
			End Select
			' Setting the index raises SelectedIndexChanged when it differs, which refills the
			' time list before Display fills it again.
			.SelectedIndex = iCbPulseCntIndx
			
		End With
		
	End Sub
	
	Private Sub InitPulseCountTime(ByRef iPulseCnt As Object, ByRef iPulseCntTimeIndx As Object)
		
		On Error Resume Next
		
		Dim szList As String
		Dim i As Short
		
		With cbPulseCountTime
			.Items.Clear()
			
			' Counts 0 and 1 offer one window and force the time index to 0, a reset the caller
			' sees by reference.
			Select Case iPulseCnt
				Case 0
					szList = GetMultiString(1472)
					szList = ReplaceVariable(szList, "INTERVAL", CStr(INTERVAL_1))
					.Items.Add((szList))
					iPulseCntTimeIndx = 0
				Case 1
					szList = GetMultiString(1472)
					szList = ReplaceVariable(szList, "INTERVAL", CStr(INTERVAL_2))
					.Items.Add((szList))
					iPulseCntTimeIndx = 0
				Case 2 To 15
					' Indexes 0 to 7 use INTERVAL_1 texts and 8 to 15 use INTERVAL_2 texts, 16
					' entries in all.
					For i = 0 To 7
						szList = GetMultiString(1473 + i)
						szList = ReplaceVariable(szList, "INTERVAL", CStr(INTERVAL_1))
						.Items.Add((szList))
					Next 
					For i = 0 To 7
						szList = GetMultiString(1481 + i)
						szList = ReplaceVariable(szList, "INTERVAL", CStr(INTERVAL_2))
						.Items.Add((szList))
					Next 
				Case Else
					.Items.Add((GetMultiString(1489)))
			End Select
			' An index beyond the new list, such as 5 after the Else branch's single entry, fails
			' and is skipped.
			.SelectedIndex = iPulseCntTimeIndx
			
		End With
		
	End Sub
	
	Private Sub cbPulseCount_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbPulseCount.SelectedIndexChanged
		
		On Error GoTo ErrorHandler
		
		' The time index is read before the list is cleared, so a previous choice survives when
		' the new list is long enough.
		InitPulseCountTime(cbPulseCount.SelectedIndex, cbPulseCountTime.SelectedIndex)
		
CleanUp: 
		On Error Resume Next
		
		Exit Sub
		
ErrorHandler: 
		
		Resume CleanUp
		Resume
		
	End Sub
	
	''' <summary>
	''' Returns 0 after OK, 1 after any other close, or the error number.
	''' </summary>
	Public Function Display(ByRef vName As Object, ByRef vInterval1 As Object, ByRef vInterval2 As Object, ByRef vPulseCount As Object, ByRef vPulseCountTime As Object, ByRef SecurityLevels As Object, ByRef PanelType As modPanelTypes.ePanelType) As Integer
		
		On Error GoTo ErrorHandler
		VBLM_SetProperties()
		
		Dim iPulseCount As Short
		Dim iPulseCountTime As Short
		Dim iSecurityLevelCount As Short
		Dim szMultiString As String
		Dim i As Short
		Dim objSecurity As NET_RpsTLB.ISecurity
		
		
		m_SecurityLevels = SecurityLevels
		INTERVAL_1 = vInterval1
		INTERVAL_2 = vInterval2
		
		iPulseCount = vPulseCount
		iPulseCountTime = vPulseCountTime
		
		iSecurityLevelCount = m_SecurityLevels.Count
		For i = 1 To iSecurityLevelCount
			objSecurity = m_SecurityLevels.Item(i)
			' Each item is compared with the "AuthorityLevel" item: a lower view level hides the
			' matching control, a lower edit level disables it.
			If m_SecurityLevels.Item("AuthorityLevel").ViewLevel < objSecurity.ViewLevel Then
				Select Case objSecurity.PropertyName
					Case "Pulse Count"
						cbPulseCount.Visible = False
					Case "Pulse Count Time"
						cbPulseCountTime.Visible = False
						lblWithin.Visible = False
				End Select
			End If
			
			If m_SecurityLevels.Item("AuthorityLevel").EditLevel < objSecurity.EditLevel Then
				Select Case objSecurity.PropertyName
					Case "Pulse Count"
						cbPulseCount.Enabled = False
					Case "Pulse Count Time"
						cbPulseCountTime.Enabled = False
						lblWithin.Enabled = False
				End Select
			End If
		Next 
		
		' Replaces the title set by VBLM_SetProperties with one naming the edited item.
		szMultiString = GetMultiString(1192) 'EDIT ITEM %ITEM%
		szMultiString = ReplaceVariable(szMultiString, "ITEM", CStr(vName))
		Me.Text = szMultiString
		
		InitPulseCount(INTERVAL_1, INTERVAL_2, iPulseCount)
		InitPulseCountTime(iPulseCount, iPulseCountTime)
		
		Me.ShowDialog()
		
		' m_iStatus is 1 only after OK; closing the window any other way counts as cancel.
		If m_iStatus = 1 Then
			' Undoes the index swap from InitPulseCount: index 0 gives count 1, index 1 gives 0,
			' index 7 gives 7.
			Select Case cbPulseCount.SelectedIndex
				Case 0
					iPulseCount = 1
				Case 1
					iPulseCount = 0
				Case Else
					iPulseCount = cbPulseCount.SelectedIndex
			End Select
			
			iPulseCountTime = cbPulseCountTime.SelectedIndex
			
			vPulseCount = iPulseCount
			vPulseCountTime = iPulseCountTime
			
			Display = 0
		Else
			Display = 1
		End If
		
CleanUp: 
		On Error Resume Next
		
		' Runs on every exit path, clearing the module-level objects and closing the form.
		objSecurity = Nothing
		m_SecurityLevels = Nothing
		modDbObj.gDbObj = Nothing
		modGeneral.gErrObj = Nothing
		modGeneral.gString = Nothing
		Me.Close()
		
		Exit Function
		
ErrorHandler: 
		
		Display = Err.Number
		Resume CleanUp
		Resume
		
	End Function
	
	''' <summary>
	''' Hiding, not closing, ends ShowDialog while keeping the controls readable for Display.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		
		On Error Resume Next
		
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
	
	Private Sub frmPulseCount6412_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		On Error Resume Next
		
		
		' Centers the form on the primary screen; only X and Y are applied.
		Me.SetBounds(CInt(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2)), CInt(VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2)), 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)
		
	End Sub
	
	Private Sub VBLM_SetProperties()
		
		On Error Resume Next
		
		Me.Text = GetMultiString(1460)
		cmdCancel.Text = GetMultiString(119)
		cmdOK.Text = GetMultiString(101)
		lblWithin.Text = GetMultiString(1463)
		
		On Error GoTo 0
		
	End Sub
	
	Public Sub New()
		MyBase.New()
		' Records this instance as the shared default when DefInstance is creating it or this form
		' type holds the entry point.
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
	#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmPulseCount6412
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Creates a fresh instance when none exists or the last was disposed; the flag makes the
	''' constructor record it.
	''' </summary>
	Public Shared Property DefInstance() As frmPulseCount6412
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmPulseCount6412
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
	#End Region 
End Class
