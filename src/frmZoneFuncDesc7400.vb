' Modal dialog for picking a zone function from a list and setting an alarm-verification flag,
' with both edits written back through the caller's ByRef arguments. Display fills the combo, sets
' the starting checkbox state and applies security limits. It then blocks in ShowDialog until the
' OK or Cancel handler records a status and hides the form. Changing the selection enables the
' checkbox only when the chosen text matches one of eight function names.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class frmZoneFuncDesc7400
	Inherits System.Windows.Forms.Form
	
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmZoneFuncDesc7400
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Returns a shared instance and creates a new one when none exists or the previous one has
	''' been disposed.
	''' </summary>
	Public Shared Property DefInstance() As frmZoneFuncDesc7400
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmZoneFuncDesc7400()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmZoneFuncDesc7400)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	''' <summary>
	''' Stays 0 until a button is pressed, becomes 1 after OK and 2 after Cancel; closing the window
	''' any other way leaves it at 0, so Display returns 1.
	''' </summary>
	Dim m_iStatus As Short
	Dim m_bAllowUpdate As Boolean
	Dim m_SecurityLevels As Collection
	
	Public Function Display(ByRef vName As Object, ByRef vRetVal As Object, ByRef iFunction As Object, ByRef iZoneAlarmVerify As Short, ByRef SecurityLevels As Object) As Integer
		On Error GoTo Err_Renamed
		
		Dim oSecurity As NET_RpsTLB.ISecurity
		Dim iCtr As Short
		Dim ZoneFunctionsCount As Short
		
		'Assigns the Null Value (Not Verified/Disabled) Zone Functions
		
		m_SecurityLevels = SecurityLevels
		m_bAllowUpdate = True
		
		' Overwrites element 0 of the caller's array, so the first list entry is the
		' not-verified/disabled text.
		vRetVal(0) = GetMultiString(10553) ' "Not Verified/Disabled"
		
		For iCtr = 0 To UBound(vRetVal)
			cmbZoneFunc.Items.Add(vRetVal(iCtr))
		Next 
		
		' Setting the index fires cmbZoneFunc_SelectedIndexChanged, which sets the checkbox's
		' Enabled state. The Select below runs after that, so a value of 10 still disables the
		' box. An index past the last item raises an error, and Display then returns its number.
		cmbZoneFunc.SelectedIndex = iFunction
		
		Select Case iZoneAlarmVerify
			Case 10
				ChkAlarmVerified.Enabled = False
			Case 0
				ChkAlarmVerified.CheckState = System.Windows.Forms.CheckState.Unchecked
			Case Else
				ChkAlarmVerified.CheckState = System.Windows.Forms.CheckState.Checked
		End Select
		
		'Lets check the Zone Functions Item and validate security levels of
		'each specific item.
		For iCtr = 1 To m_SecurityLevels.Count()
			oSecurity = m_SecurityLevels.Item(iCtr)
			'Verify Body Security Level
			If m_SecurityLevels.Item("AuthorityLevel").ViewLevel < oSecurity.ViewLevel Then
				lblZoneFuncDesc.Visible = False
				cmbZoneFunc.Visible = False
			End If
			
			If m_SecurityLevels.Item("AuthorityLevel").EditLevel < oSecurity.EditLevel Then
				lblZoneFuncDesc.Enabled = False
				cmbZoneFunc.Enabled = False
			End If
		Next 
		Me.Text = "Edit " & vName
		
		Me.ShowDialog()
		
		' Values are written back only after OK; a disabled checkbox reports 0, so a 10 passed in
		' comes back as 0.
		If m_iStatus = 1 Then
			iFunction = cmbZoneFunc.SelectedIndex
			If ChkAlarmVerified.Enabled = False Then
				iZoneAlarmVerify = 0
			Else
				If ChkAlarmVerified.CheckState = System.Windows.Forms.CheckState.Unchecked Then
					iZoneAlarmVerify = 0
				Else
					iZoneAlarmVerify = 1
				End If
			End If
			Display = 0
		Else
			Display = 1
		End If
		
Exit_Renamed: 
		On Error Resume Next
		oSecurity = Nothing
		m_SecurityLevels = Nothing
		
		Me.Close()
		Exit Function
		
Err_Renamed: 
		Display = Err.Number
		Resume Exit_Renamed
	End Function
	
	''' <summary>
	''' Locking sets the background from an OLE colour value and clears the text, and unlocking
	''' restores white; ReadOnly and TabStop follow the flag, and m_bAllowUpdate is suspended during
	''' the change, then restored.
	''' </summary>
	Private WriteOnly Property LockControl(ByVal txt As System.Windows.Forms.TextBox) As Boolean
		Set(ByVal Value As Boolean)
			Dim bak As Boolean
			Dim White As System.Drawing.Color
			White = System.Drawing.Color.White
			
			On Error Resume Next
			
			bak = m_bAllowUpdate
			m_bAllowUpdate = False
			
			With txt
				If Value Then
					.BackColor = System.Drawing.ColorTranslator.FromOle(&H8000000B)
					.Text = ""
				Else
					.BackColor = White
				End If
				.ReadOnly = Value
				.TabStop = Not Value
			End With
			
			m_bAllowUpdate = bak
		End Set
	End Property
	
	
	Private Sub cmbZoneFunc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbZoneFunc.SelectedIndexChanged
		Dim iCurInx As Short
		Dim iZoneType As Short
		
		iCurInx = cmbZoneFunc.SelectedIndex
		iZoneType = CheckZoneFunctions_Type((cmbZoneFunc.Text))
		Select Case iZoneType
			Case 1
				ChkAlarmVerified.Enabled = True
			Case Else
				ChkAlarmVerified.Enabled = False
		End Select
	End Sub
	
	''' <summary>
	''' Returns 1 when strFunction contains any of the eight looked-up names as a substring and 0
	''' otherwise; for example, a longer name that includes entry 2's text still matches.
	''' </summary>
	Private Function CheckZoneFunctions_Type(ByRef strFunction As String) As Short
		Dim bFound As Object
		Dim strZoneFunctionType(7) As String
		Dim pos As Short
		Dim i As Short
		
		'A6184: Use Alarm Verification for Fire Verification, invalid functions
		On Error GoTo Err_Renamed
		
		strZoneFunctionType(0) = GetMultiString(1723) ' "Burg"
		strZoneFunctionType(1) = GetMultiString(1724) ' "S/H Burg"
		strZoneFunctionType(2) = GetMultiString(1725) ' "Fire"
		strZoneFunctionType(3) = GetMultiString(1726) ' "Fire 2"
		strZoneFunctionType(4) = GetMultiString(1727) ' "Data Safe Burg"
		strZoneFunctionType(5) = GetMultiString(1728) ' "S/H Glass"
		strZoneFunctionType(6) = GetMultiString(1729) ' "Fire Verifying"
		strZoneFunctionType(7) = GetMultiString(1730) ' "W/H Glass"
		bFound = 0
		For i = 0 To UBound(strZoneFunctionType)
			pos = InStr(strFunction, strZoneFunctionType(i))
			If pos Then
				bFound = 1
			End If
		Next 
		CheckZoneFunctions_Type = bFound
		
Exit_Renamed: 
		On Error Resume Next
		Exit Function
		
' The result is still unassigned here, so the function returns 0 and the checkbox ends up
' disabled; the error is logged through gErrObj.
Err_Renamed: 
		With gErrObj
			.Add(Err.Number, , , , Today, TimeOfDay, , "frmZoneFuncDesc7400", "GetFunctionDescKeyFob", , , , , gWarningLevel)
			.AddlText = ""
			.LogError()
		End With
		Resume Exit_Renamed
	End Function
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		' Hiding ends ShowDialog but keeps the controls' values for Display to read.
		m_iStatus = 2
		Me.Hide()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		m_iStatus = 1
		Me.Hide()
	End Sub
	
	Private Sub frmZoneFuncDesc7400_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		VBLM_SetProperties()
		' Centres the form on the primary screen and changes only X and Y; for example, a
		' 1024-pixel screen and a 400-pixel form give X = 312.
		Me.SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)
	End Sub

  Private Sub VBLM_SetProperties()

    ' A failed caption lookup is skipped, and the remaining captions are still set.
    On Error Resume Next
    Me.lblZoneFuncDesc.Text = GetMultiString(10551) ' "Zone Function Description"
    Me.ChkAlarmVerified.Text = GetMultiString(10552) ' "Alarm Verification"
    Me.cmdCancel.Text = GetMultiString(119) ' "Cancel"
    Me.cmdOK.Text = GetMultiString(101) ' "OK"
    On Error GoTo 0

  End Sub
End Class
