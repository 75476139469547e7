' Shows a modal dialog for choosing a zone device type. For the relay type it also chooses between
' input only and input/output with a mapped output. Display fills both combo boxes and turns the
' incoming device-type code into a list position. It then shows the form and, after OK, turns the
' position back into a code and returns the choices through its ByRef arguments. The combo and
' option handlers keep m_iInputOutput and m_iMappedOutput in step with the controls. OK and Cancel
' set m_iStatus and hide the form, which ends ShowDialog.
Option Strict Off
Option Explicit On

Imports NET_RpsTLB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmWSNDeviceTypeInput
	Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmWSNDeviceTypeInput
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Creates the shared instance on first use and again whenever the previous one has been
	''' disposed.
	''' </summary>
	Public Shared Property DefInstance() As frmWSNDeviceTypeInput
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmWSNDeviceTypeInput()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmWSNDeviceTypeInput)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region

    ''' <summary>
    ''' Set to 1 by OK and 2 by Cancel; Display reports success only when it is 1.
    ''' </summary>
    Private m_iStatus As Short
	Private m_iDeviceType As Short
	Private m_iMappedOutput As Short
	Private m_iInputOutput As Short
	Private m_SecurityLevels As Collection
	''' <summary>
	''' Maps a position in cmbMappedOutput to a free output number from 0 to 3. Its upper bound
	''' equals the number of free outputs, so the last slot is never filled.
	''' </summary>
	Private m_MappedOutputIndex() As Object
	
	''' <summary>
	''' Position of the relay entry in cmbDeviceType; only this entry enables the relay controls.
	''' </summary>
	Private Const RELAY_LIST_INDEX As Short = 5
	
	
	Public Function Display(ByRef vDeviceType As Object, ByRef vMappedOutput As Object, ByRef vOption As Object, ByRef vfreeOutputs() As Object, ByRef SecurityLevels As Object, ByVal bIsAvailableInput As Boolean) As Integer
		
        Dim i As Short
        Dim inputType As Short
        Dim gSecurityIntf As ISecurity
        Dim strTitle As String
		
		On Error GoTo ErrorHandler
		
		m_SecurityLevels = SecurityLevels
		
		
		Call InitDeviceTypes()
		
		'Determine size of MappedOutputIndex...
		For i = 0 To 3
			If vfreeOutputs(i) = True Then
				inputType = inputType + 1
			End If
		Next i
		ReDim m_MappedOutputIndex(inputType)
		Call InitMappedOutput(vfreeOutputs)
		
		'************************************
		'Note:  This is the zone type!!!!!
		'************************************
		If (CShort(vDeviceType) = 0) Then 'Normal
			If bIsAvailableInput Then
				cmbDeviceType.SelectedIndex = CShort(vDeviceType) + 26
			Else
				cmbDeviceType.SelectedIndex = CShort(vDeviceType)
			End If
		ElseIf (CShort(vDeviceType) < 4) Then
			cmbDeviceType.SelectedIndex = CShort(vDeviceType)
		ElseIf (CShort(vDeviceType) < 12) Then
			cmbDeviceType.SelectedIndex = CShort(vDeviceType) - 3
        ElseIf (CShort(vDeviceType) < 20) Then
            cmbDeviceType.SelectedIndex = CShort(vDeviceType) - 4
        ElseIf (CShort(vDeviceType) > 19) Then
			cmbDeviceType.SelectedIndex = CShort(vDeviceType) - 5
		Else
			cmbDeviceType.SelectedIndex = 0
		End If

		' Stops one short of the upper bound, which covers only the filled slots; with no match
		' the combo keeps no selection.
		For i = 0 To UBound(m_MappedOutputIndex) - 1
			If m_MappedOutputIndex(i) = CShort(vMappedOutput) Then
				cmbMappedOutput.SelectedIndex = i
			End If
		Next i
		
		' 0 means neither option, 1 input only, 2 input/output; any other value leaves the 0 set
		' by InitMappedOutput.
		Select Case CShort(vOption)
			Case 0
				optInput.Checked = False
				optInputOutput.Checked = False
				m_iInputOutput = 0
			Case 1
				optInput.Checked = True
				optInputOutput.Checked = False
				m_iInputOutput = 1
			Case 2
				optInput.Checked = False
				optInputOutput.Checked = True
				m_iInputOutput = 2
		End Select
		
		' Applies the relay state again after the options are set, so the mapped-output group
		' matches vOption when the dialog opens.
		If cmbDeviceType.SelectedIndex = RELAY_LIST_INDEX Then
			Call EnableOnRelayType(True)
			If optInputOutput.Checked = True Then
				grpMappedOutput.Visible = True
			End If
		End If
		
        strTitle = GetMultiString(10638)
        Me.Text = strTitle
		' Blocks until btnOK or btnCancel hides the form.
		ShowDialog()
		
		If (m_iStatus = 1) Then
			' Reverses the mapping applied before the dialog opened: position 5 gives code 8, 9
			' gives 13, 16 gives 21.
			If cmbDeviceType.SelectedIndex < 4 Then
				vDeviceType = cmbDeviceType.SelectedIndex
			ElseIf cmbDeviceType.SelectedIndex < 8 + 1 Then ' Skip reserved
				vDeviceType = cmbDeviceType.SelectedIndex + 3
            ElseIf cmbDeviceType.SelectedIndex < 8 + 8 Then ' SkipReserved Accessory Power
                vDeviceType = cmbDeviceType.SelectedIndex + 4
            ElseIf cmbDeviceType.SelectedIndex > 8 + 7 Then ' Skip reserved Accessory Power
                vDeviceType = cmbDeviceType.SelectedIndex + 5
            Else
                vDeviceType = 0
            End If
            ' The mapped output and option are written back only on OK; after Cancel the caller's
            ' values stay unchanged.
            vMappedOutput = m_iMappedOutput
            vOption = m_iInputOutput
            Display = 0
		Else
            Display = 1
		End If
		
' Reached on success and, through the handler, on error, so the globals are always cleared and the
' form closed.
ReleaseVariables: 
		'Release Variables
		On Error Resume Next
		gSecurityIntf = Nothing
		m_SecurityLevels = Nothing
		gDbObj = Nothing
		gErrObj = Nothing
		gString = Nothing
		Call Me.Close()
		Exit Function
		
ErrorHandler: 
		' The error number becomes the return value.
		Display = Err.Number
		Resume ReleaseVariables
		Resume
		
	End Function
	
    ''' <summary>
    ''' Hiding rather than closing lets Display read the controls after ShowDialog returns.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        On Error Resume Next
        m_iStatus = 2
        Me.Hide()
    End Sub

    Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
        On Error Resume Next
        m_iStatus = 1
        Me.Hide()
    End Sub

	Private Sub cmbDeviceType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDeviceType.SelectedIndexChanged
		On Error Resume Next
	
		' For the relay type, keeps the in/out choice and mapped output. For every other type,
		' disables the relay controls and resets both values to 0.
		If cmbDeviceType.SelectedIndex = RELAY_LIST_INDEX Then
			Call EnableOnRelayType(True)
			If optInputOutput.Checked = True Then
				grpMappedOutput.Visible = True
				m_iInputOutput = 2
				' If no mapped output is selected, the index is -1; the resulting error is skipped
				' by On Error Resume Next.
				m_iMappedOutput = m_MappedOutputIndex(cmbMappedOutput.SelectedIndex)
			Else
				m_iInputOutput = 1
				optInput.Checked = True
			End If
		Else
			Call EnableOnRelayType(False)
			m_iInputOutput = 0
			m_iMappedOutput = 0
		End If
		m_iDeviceType = cmbDeviceType.SelectedIndex
		
	End Sub
	
    Private Sub cmbMappedOutput_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMappedOutput.SelectedIndexChanged
        On Error Resume Next
        m_iMappedOutput = m_MappedOutputIndex(cmbMappedOutput.SelectedIndex)
    End Sub

	Private Sub Form_Initialize_Renamed()
		On Error Resume Next

		InitApplicationVariables()
	End Sub
	
    Private Sub frmWSNDeviceTypeInput_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        VBLM_SetProperties()

        ' Place form in center of primary screen.
        On Error Resume Next
        ' Centres the form on the primary screen, converting sizes to twips and back.
        Me.SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)
    End Sub

    ''' <summary>
    ''' Loads localized captions by string ID; failures are skipped so the form still loads.
    ''' </summary>
    Private Sub VBLM_SetProperties()
        On Error Resume Next

        ' Set Language Strings
        Me.Text = GetMultiString(10638)
        btnCancel.Text = GetMultiString(119)
        btnOK.Text = GetMultiString(101)
        lblDeviceType.Text = GetMultiString(10630)
        grpRelayType.Text = GetMultiString(10631)
        lblInput.Text = GetMultiString(10632)
        lblInputOutput.Text = GetMultiString(10633)
        lblMappedOutput.Text = GetMultiString(10634)

        On Error GoTo 0


    End Sub

	''' <summary>
	''' Item order defines the list positions that Display converts to and from device codes. There
	''' are 27 entries, and the last, at position 26, is the unknown device.
	''' </summary>
	Private Sub InitDeviceTypes()
		
		On Error Resume Next
		
        With cmbDeviceType
            .Items.Clear()

            '*************************************
            '  Must match modWSNTechnologyTypes.bas
            '
            '************************************
            .Items.Insert((.Items.Count), GetMultiString(10829)) 'Normal
            .Items.Add(GetMultiString(10567))
            .Items.Add(GetMultiString(10568))
            .Items.Add(GetMultiString(2467))
            .Items.Add(GetMultiString(10571))
            .Items.Add(GetMultiString(10572))
            .Items.Add(GetMultiString(10573))
            .Items.Add(GetMultiString(10574))
            .Items.Add(GetMultiString(10575))
            .Items.Add(GetMultiString(10576))
            .Items.Add(GetMultiString(10577))
            .Items.Add(GetMultiString(10578))
            .Items.Add(GetMultiString(10579))
            .Items.Add(GetMultiString(10580))
            .Items.Add(GetMultiString(10581))
            .Items.Add(GetMultiString(10582))
            .Items.Add(GetMultiString(10584))
            .Items.Add(GetMultiString(10585))
            .Items.Add(GetMultiString(10586))
            .Items.Add(GetMultiString(10587))
            .Items.Add(GetMultiString(10588))
            .Items.Add(GetMultiString(10589))
            .Items.Add(GetMultiString(10590))
            .Items.Add(GetMultiString(10591))
            .Items.Add(GetMultiString(10592))
            .Items.Add(GetMultiString(10593))
            .Items.Add(GetMultiString(10823)) 'Unknown Device
        End With

	End Sub
	
	''' <summary>
	''' Adds one entry per free output using string ID 10594 plus the output number, and records
	''' that number at the same position in m_MappedOutputIndex.
	''' </summary>
	Private Sub InitMappedOutput(ByRef vfreeOutputs() As Object)
		
		On Error Resume Next
		
		m_iInputOutput = 0
		
		Dim iIndex As Short
		Dim i As Short
		
		With cmbMappedOutput
			.Items.Clear()
			For i = 0 To 3
				If vfreeOutputs(i) = True Then
					.Items.Insert(iIndex, GetMultiString(10594 + i))
					m_MappedOutputIndex(iIndex) = i
					iIndex = iIndex + 1
				End If
			Next i
		End With
		
	End Sub
	
    Private Sub optInput_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optInput.CheckedChanged
        If eventSender.Checked Then
            grpMappedOutput.Visible = False
            m_iInputOutput = 1
        End If
    End Sub
	
    Private Sub optInputOutput_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optInputOutput.CheckedChanged
        If eventSender.Checked Then
            'Do not clear previous setting
            grpMappedOutput.Visible = True
            m_iInputOutput = 2
            ' Selects the first free output when no usable mapping is held; this fires
            ' cmbMappedOutput's handler, which updates m_iMappedOutput. Otherwise the earlier
            ' choice is kept.
            If (m_iMappedOutput = 0) Or ((m_iMappedOutput > 34) And (m_iMappedOutput < 39)) Then
                cmbMappedOutput.SelectedIndex = 0
            End If
        End If
    End Sub
	
	''' <summary>
	''' Also used to disable the controls, passing False, for non-relay types.
	''' </summary>
	Private Sub EnableOnRelayType(ByRef bValue As Boolean)
		
		grpRelayType.Enabled = bValue
		optInput.Enabled = bValue
		optInputOutput.Enabled = bValue
		lblInput.Enabled = bValue
		lblInputOutput.Enabled = bValue
		lblMappedOutput.Enabled = bValue
		cmbMappedOutput.Enabled = bValue
		' An upper bound of 0 means no free outputs, so input/output cannot be chosen even for the
		' relay type.
		If UBound(m_MappedOutputIndex) = 0 Then
			optInputOutput.Enabled = False
			lblInputOutput.Enabled = False
		End If
		
	End Sub
End Class
