' Modal dialog that collects a wireless device's numeric ID and a device type from a fixed list.
' For one type it also collects whether the device is input only or input/output, and which free
' output it maps to. A caller invokes Display, which fills the type list and the mapped-output
' list from four free-output flags and shows the form modally. Once the OK or Cancel handler hides
' the form, Display copies the choices back through its ByRef arguments. The handlers share
' m_iStatus, m_iInputOutput, m_iMappedOutput and m_MappedOutputIndex, and DefInstance supplies one
' shared default instance, built again after the previous one is disposed.
Imports Microsoft.VisualBasic.Compatibility

Friend Class frmWirelessIDDevicetypeEZ300
	Inherits System.Windows.Forms.Form
	'****************************************************************
	'*  frmWirelessIDDevicetype.frm
	'****************************************************************
	'*  Desc: *** This form is used by the RPS System.
	Private Const Min As Double = 0.0#
    Private Const Max As Double = 281474976710655.0#
	
	''' <summary>
	''' Outcome of the dialog: 0 until a button is pressed, 1 after a valid OK and 2 after Cancel.
	''' Display treats any value but 1 as not set, so closing the window another way also makes it
	''' return 1.
	''' </summary>
	Private m_iStatus As Short
	Private m_iType As Object 'Double
	Private m_SecurityLevels As Collection
    ''' <summary>
    ''' Maps each position in cmbMappedOutput to the output number, 0 to 3, that it stands for.
    ''' Display sizes it with an upper bound equal to the count of free outputs, so an upper bound
    ''' of 0 means no output is free.
    ''' </summary>
    Private m_MappedOutputIndex() As Object

    ''' <summary>
    ''' Position in cmbDevicetype of the type that enables the relay group.
    ''' </summary>
    Private Const RELAY_LIST_INDEX As Short = 5

    Private Const WIREDINPUT_LIST_INDEX As Short = 0

    ''' <summary>
    ''' Output number last picked in cmbMappedOutput; Display returns it through vMappedOutput.
    ''' </summary>
    Private m_iMappedOutput As Short
    ''' <summary>
    ''' 1 when Input is checked, 2 for Input/Output, 0 if neither option was ever checked; Display
    ''' returns it through vInputOutput.
    ''' </summary>
    Private m_iInputOutput As Short

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        On Error Resume Next
        ' The ID must be digits only, between Min and Max. Max is 281474976710655, fifteen digits,
        ' which fits the MaxLength of 15 set in Display.
        If IsNumeric(txtValue.Text) And Val(txtValue.Text) >= Min And Val(txtValue.Text) <= Max And Not (txtValue.Text Like "*[!0-9]*") Then
            ' Zero is allowed only for the first type, whose value box
            ' cmbDevicetype_SelectedIndexChanged disables.
            If (cmbDevicetype.SelectedIndex) <> 0 And (CDbl(txtValue.Text) = 0) Then
                ' The value must not be 0 for the specified device type.
                MsgBox(GetMultiString(10971), MsgBoxStyle.OkOnly, GetMultiString(262))
                txtValue.Focus()

            Else
                ' Hide rather than Close, so ShowDialog returns inside Display while the controls
                ' still hold the values Display reads.
                m_iStatus = 1
                Me.Hide()
            End If
        Else
            MsgBox(GetMultiString(1151), 0, GetMultiString(262))
            txtValue.Focus()
        End If
btnOk_Click_Exit:
        On Error Resume Next
        Exit Sub

btnOk_Click_Err:
        With gErrObj
            .Add(Err.Number, , , , Today, TimeOfDay, , , "cmdOK_Click", , , , , gWarningLevel)
            .AddlText = ""
            .MsgBox_Renamed()
            .LogError()
            .Clear()
        End With
        Resume btnOk_Click_Exit
        Resume
    End Sub
	
	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		On Error Resume Next
		
		' With status 2, Display skips copying the value and options back and returns 1.
		m_iStatus = 2
		Me.Hide()
	End Sub
	
	Private Sub frmWirelessIDDevicetypeEZ300_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		On Error Resume Next
		VBLM_SetProperties()
		' Centres the form on the primary screen: the screen and form sizes are converted to
		' twips, half the difference is converted back to pixels, and only X and Y are applied, so
		' the size is unchanged.
		Me.SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)
	End Sub
	
	Private Sub VBLM_SetProperties()
		On Error Resume Next
		
		' Cancel Button '''''''''''''''''''''''''''''''''''''''''''''
		btnCancel.Text = GetMultiString(119)
		
		' Ok Button '''''''''''''''''''''''''''''''''''''''''''''''''
		btnOk.Text = GetMultiString(101)
		
		' Form Window ''''''''''''''''''''''''''''''''''''''''''''''
		Me.Text = GetMultiString(10963)
		
		'Frame  '''''''''''''''''''''''''''''''''''''''''''''''''''
		fraWirelessPointID.Text = GetMultiString(10673)
		fraDevicetype.Text = GetMultiString(10957)
		lblDevicetype.Text = GetMultiString(10959)
		'UPGRADE_WARNING: Couldn't resolve default property of object GetMultiString(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		lblIncrement.Text = GetMultiString(1170)
		'UPGRADE_WARNING: Couldn't resolve default property of object GetMultiString(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		lblRange.Text = GetMultiString(1171)
		
		grpRelayType.Text = GetMultiString(10631)
		lblInput.Text = GetMultiString(10632)
		lblInputOutput.Text = GetMultiString(10633)
		lblMappedOutput.Text = GetMultiString(10634)
		
		On Error GoTo 0
	End Sub
	
    Public Function Display(ByRef vDevicetype As Short, ByRef vType As Object, ByRef vInputOutput As Object, ByRef vfreeOutputs() As Object, ByRef vMappedOutput As Object) As Object
        On Error GoTo dsperror

        Dim sCaption As String
        Dim NumberOfFreeOutputs As Short
        Dim i As Short

        InitTypes()

        txtValue.Text = vType
        ' Fifteen characters is the digit count of Max.
        txtValue.MaxLength = 15

        ' Assign proper ranges to the ranges text box.
        Dim sRanges As String
        ' The range box shows a header row, then Min and Max separated by tabs.
        sRanges = GetMultiString(1172) & vbTab & vbTab & GetMultiString(1173) & vbCrLf
        sRanges = sRanges & CStr(Min) & vbTab & vbTab & CStr(Max) & vbCrLf

        txtRanges.Text = sRanges
        'Select the default Input Only
        cmbDevicetype.SelectedIndex = 0

        ' Counts the True flags among the first four entries, so vfreeOutputs needs at least
        ' indices 0 to 3.
        For i = 0 To 3
            If vfreeOutputs(i) = True Then
                NumberOfFreeOutputs = NumberOfFreeOutputs + 1
            End If
        Next
        ' Example: flags True, False, True, False give a count of 2, so the array spans 0 to 2 and
        ' InitMappedOutput stores 0 and 2 in its first two slots.
        ReDim m_MappedOutputIndex(NumberOfFreeOutputs)

        InitMappedOutput(vfreeOutputs)

        sCaption = GetMultiString(10676) 'RT_PERIPH_NAME is to be changed to RT_PORT_NAME
        Me.Text = sCaption

        Me.ShowDialog()

        ' Translates the list position into the stored device code, skipping codes between groups:
        ' positions 0 to 3 keep their value, 4 to 8 add 3, 9 to 15 add 4, 16 to 26 add 5, and any
        ' other position gives 0. For example, position 10 becomes 14. This also runs after
        ' Cancel, so vDevicetype is overwritten either way.
        If cmbDevicetype.SelectedIndex < 4 Then
            vDevicetype = cmbDevicetype.SelectedIndex
        Else
            If cmbDevicetype.SelectedIndex < 9 Then
                vDevicetype = cmbDevicetype.SelectedIndex + 3
            Else
                If cmbDevicetype.SelectedIndex < 16 Then
                    vDevicetype = cmbDevicetype.SelectedIndex + 4
                Else
                    If cmbDevicetype.SelectedIndex < 27 Then
                        vDevicetype = cmbDevicetype.SelectedIndex + 5
                    Else
                        vDevicetype = 0
                    End If
                End If
            End If
        End If
        If m_iStatus = 1 Then

            If IsNumeric(txtValue.Text) Then
                ' Only numeric text without a lowercase e is copied back to vType and makes the
                ' function return 0.
                If InStr(txtValue.Text, "e") = 0 Then
                    m_iType = txtValue.Text
                    vType = m_iType
                    Display = CShort(0) 'DialogLength
                End If
            End If


            ' These are copied back after OK whatever the device type, so for non-relay types they
            ' carry whatever the options and list last held.
            vInputOutput = m_iInputOutput
            vMappedOutput = m_iMappedOutput

        Else
            Display = CShort(1) 'AttributeNotSet
        End If

        ' Unload this form
DisplayExit:
        ' This could generate errors.
        On Error Resume Next
        ' The cleanup runs on every exit path, including after an error. gDbObj, gErrObj and
        ' gString are globals, so they stay Nothing for the rest of the program until reassigned.
        m_SecurityLevels = Nothing
        gDbObj = Nothing
        gErrObj = Nothing
        gString = Nothing
        Me.Close()
        Exit Function

        ' Error handler
dsperror:
        ' An error inside Display makes it return that error number instead of 0 or 1, then it
        ' runs the same cleanup.
        Display = Err.Number
        Resume DisplayExit
        Resume
    End Function
	
	''' <summary>
	''' Fills cmbMappedOutput with one text per free output, read from GetMultiString at 10594 plus
	''' the output number. It records that output number at the same list position in
	''' m_MappedOutputIndex.
	''' </summary>
	Private Sub InitMappedOutput(ByRef vfreeOutputs() As Object)
		
		On Error Resume Next
		
		'Populate the Mapped Output list
		Dim iExist As Short
		Dim iIndex As Short
		With cmbMappedOutput
            .Items.Clear()
            For iExist = 0 To 3
                If vfreeOutputs(iExist) = True Then
                    'UPGRADE_WARNING: Couldn't resolve default property of object GetMultiString(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    'UPGRADE_WARNING: Couldn't resolve default property of object .AddItem(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    .Items.Insert(iIndex, GetMultiString(10594 + iExist))
                    m_MappedOutputIndex(iIndex) = iExist
                    iIndex = iIndex + 1
                End If
            Next iExist
		End With
	End Sub
	
	''' <summary>
	''' Enables or disables the whole relay group. The Input/Output option stays disabled when the
	''' upper bound of m_MappedOutputIndex is 0, meaning Display found no free output.
	''' </summary>
	Private Sub EnableOnRelayType(ByRef bValue As Boolean)
		grpRelayType.Enabled = bValue
        optInput.Enabled = bValue
		optInputOutput.Enabled = bValue
		lblInput.Enabled = bValue
		lblInputOutput.Enabled = bValue
		lblMappedOutput.Enabled = bValue
		cmbMappedOutput.Enabled = bValue
		If UBound(m_MappedOutputIndex) = 0 Then
			optInputOutput.Enabled = False
			lblInputOutput.Enabled = False
		End If
		
	End Sub
	
	''' <summary>
	''' Fills the type list in a fixed order. Positions here drive the code mapping in Display and
	''' RELAY_LIST_INDEX, so inserting or reordering items changes the codes returned.
	''' </summary>
	Sub InitTypes()
		With cmbDevicetype
            .Items.Clear()
            ' Input only '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(10829))
            ' Ademco InstantVISTA '''''''''''''''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(10567))
            'Ademco Conettix'''''''''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(10568))
            'Ademco Conettix'''''''''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(2467))
            ' MVP CCTV '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(10571))
            ' Light Output '''''''''''''''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(10572))
            ' Light Input '''''''''''''''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(10573))
            ' Repeater '''''''''''''''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(10574))
            ' Keypad Display '''''''''''''''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(10575))
            ' Modular Control PAD '''''''''''''''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(10576))
            ' Global Protection '''''''''''''''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(10577))
            ' Aritech ATS4330 '''''''''''''''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(10578))
            'Echlo 150 Output'
            .Items.Add(GetMultiString(10579))
            ' Osborne Hoffman OH-1 '''''''''''''''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(10580))
            ' Ultra Quad LT '''''''''''''''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(10581))
            ' Carestream server Display Type '''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(10582))
            ' Infrared Output device'''''''''''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(10584))
            ' Infrared Input device'''''''''''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(10585))
            ' RDAR 5600 Input device '''''''''''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(10586))
            ' RDAR 5600 Output device'''''''''''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(10587))
            'eKTS2000 Input'''''''''''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(10588))
            'eKTS2000 Output'''''''''''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(10589))
            ' Lutron Quantum Output device''''''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(10590))
            ' Lutron Quantum Input device''''''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(10591))
            ' Life Safety Output device''''''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(10592))
            ' Life Safety Input device''''''''''''''''''''''''''''''''''''''''
            .Items.Add(GetMultiString(10593))
        End With
	End Sub
	
	Private Sub cmbMappedOutput_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMappedOutput.SelectedIndexChanged
		' Translates a list position to an output number; for example, with outputs 0 and 2 free,
		' picking the second entry stores 2.
		m_iMappedOutput = m_MappedOutputIndex(cmbMappedOutput.SelectedIndex)
	End Sub
	
	Private Sub cmbDevicetype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDevicetype.SelectedIndexChanged
		
		On Error Resume Next
		
		' Choosing the relay type defaults to Input, whose handler hides the mapped-output group
		' and sets m_iInputOutput to 1.
		If cmbDevicetype.SelectedIndex = RELAY_LIST_INDEX Then
			EnableOnRelayType(True)
			optInput.Checked = True
		Else
			EnableOnRelayType(False)
		End If
		If cmbDevicetype.SelectedIndex = 0 Then
			txtValue.Enabled = False
		Else
			txtValue.Enabled = True
		End If
		
	End Sub
	
	Private Sub optInput_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optInput.CheckedChanged
		'UPGRADE_WARNING: Couldn't resolve default property of object sender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If sender.Checked Then
			grpMappedOutput.Visible = False
			m_iInputOutput = 1
		End If
	End Sub
	
	Private Sub optInputOutput_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optInputOutput.CheckedChanged
		'UPGRADE_WARNING: Couldn't resolve default property of object sender.Checked. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If sender.Checked Then
			grpMappedOutput.Visible = True
			m_iInputOutput = 2
			' If the held output is 0 or between 35 and 38, the first list entry is selected.
			' Through cmbMappedOutput_SelectedIndexChanged, that sets m_iMappedOutput to the first
			' free output.
			If m_iMappedOutput = 0 Or (m_iMappedOutput > 34 And m_iMappedOutput < 39) Then
				cmbMappedOutput.SelectedIndex = 0
			End If
		End If
	End Sub
	
	Public Shared Property DefInstance() As frmWirelessIDDevicetypeEZ300
		Get
			' Creates the instance on first use or after the previous one was disposed;
			' m_InitializingDefInstance is True only while the constructor runs.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmWirelessIDDevicetypeEZ300()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmWirelessIDDevicetypeEZ300)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmWirelessIDDevicetypeEZ300
	Private Shared m_InitializingDefInstance As Boolean
#End Region
End Class
