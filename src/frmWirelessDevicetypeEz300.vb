' Shows a modal dialog for picking a wireless device type and, for relay-style devices, whether it
' acts as input only or as input plus a mapped output. Display fills the type list and the
' mapped-output list from the caller's free-output flags, then shows the form. The OK and Cancel
' handlers record the choice in m_iStatus and hide the form. The option and combo handlers keep
' m_iInputOutput and m_iMappedOutput current, and Display hands those values back to the caller
' when the user confirms.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmWirelessDevicetypeEz300
	Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmWirelessDevicetypeEz300
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Creates the form lazily and creates it again if the cached one was disposed.
	''' m_InitializingDefInstance is True only while the constructor runs.
	''' </summary>
	Public Shared Property DefInstance() As frmWirelessDevicetypeEz300
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmWirelessDevicetypeEz300()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmWirelessDevicetypeEz300)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	Dim m_iStatus As Short
	''' <summary>
	''' After Display runs, this holds one slot per free output plus one spare. Entry n is the
	''' output number (0-3) shown at row n of cmbMappedOutput, so UBound is 0 only when there are no
	''' free outputs.
	''' </summary>
	Dim m_MappedOutputIndex() As Object 'mapped output depends on the free outputs
	Const RELAY_LIST_INDEX As Short = 4
    Dim m_iMappedOutput As Short
    Dim m_iInputOutput As Short
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		On Error Resume Next
		' The form is hidden, not closed, so ShowDialog returns in Display while the instance and
		' its control values are still readable.
		m_iStatus = vbOK
		Me.Hide()
	End Sub
	
	Private Sub cmdcancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdcancel.Click
		On Error Resume Next
		m_iStatus = vbCancel
		Me.Hide()
	End Sub
	
	Private Sub frmWirelessDevicetypeEz300_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		On Error Resume Next
		VBLM_SetProperties()
        ' Centres the form on the primary screen by going through twips and back. Only X and Y are
        ' applied, so the size stays the same.
        Call Me.SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)
	End Sub
	
	Private Sub VBLM_SetProperties()
		cmdcancel.Text = GetMultiString(119)
		cmdOK.Text = GetMultiString(101)
		Me.Text = GetMultiString(10962)
		fraDevicetype.Text = GetMultiString(10957)
		lblDevicetype.Text = GetMultiString(10959)
		
		grpRelayType.Text = GetMultiString(10631)
		lblInput.Text = GetMultiString(10632)
		lblInputOutput.Text = GetMultiString(10633)
		lblMappedOutput.Text = GetMultiString(10634)
	End Sub
	
	''' <summary>
	''' Returns 0 on OK, 1 on cancel, or an error number. iOption, vInputOutput and vMappedOutput
	''' are written only on OK. vfreeOutputs needs elements 0 to 3.
	''' </summary>
	Public Function Display(ByRef iOption As Short, ByRef vInputOutput As Object, ByRef vfreeOutputs() As Object, ByRef vMappedOutput As Object) As Integer
		On Error GoTo Display_error
		
		Dim iFreeOutputs As Short
		Dim i As Short
        Dim lret As Integer

        lret = InitApplicationVariables()
        ' A nonzero setup code is raised so the error handler returns it as Display's result.
        If lret Then
            Err.Raise(lret)
        End If
        InitTypes()
        cmbDevicetype.SelectedIndex = 0

		'count the free outputs
        For i = 0 To 3 Step 1
            If vfreeOutputs(i) = True Then
                iFreeOutputs = iFreeOutputs + 1
            End If
        Next i
        ' Sizing to the count gives count+1 slots. For example, two free outputs give indices 0 to
        ' 2.
        ReDim m_MappedOutputIndex(iFreeOutputs)
		
        InitMappedOutput(vfreeOutputs)
        m_iMappedOutput = 0
        ' Status starts as Cancel, so closing the window without pressing a button returns 1.
        m_iStatus = vbCancel
        Me.ShowDialog()

        If m_iStatus = vbOK Then
            ' Maps the list index to a type code with a different offset per block. Indices 0-2
            ' give 1-3, 3-7 give 7-11, 8-19 give 13-24, and 20-25 give 26-31. For example, index 9
            ' gives 9+5 = 14.
            If cmbDevicetype.SelectedIndex < 3 Then 'alarms
                iOption = cmbDevicetype.SelectedIndex + 1
            ElseIf cmbDevicetype.SelectedIndex < 8 Then 'doors
                iOption = cmbDevicetype.SelectedIndex + 4
            ElseIf cmbDevicetype.SelectedIndex < 20 Then 'smoke
                iOption = cmbDevicetype.SelectedIndex + 5
            ElseIf cmbDevicetype.SelectedIndex < 26 Then 'relay
                iOption = cmbDevicetype.SelectedIndex + 6
            Else
                iOption = 0
            End If

            vInputOutput = m_iInputOutput
            vMappedOutput = m_iMappedOutput

            Display = 0
        Else
            Display = 1
        End If
Display_Exit:
        On Error Resume Next
		Exit Function
Display_error: 
        Display = Err.Number
		Resume Display_Exit
		' This line is never reached, because the Resume above always goes to Display_Exit.
		Resume
	End Function

	
    ''' <summary>
    ''' Builds a compacted list containing only the free outputs. For example, flags (False, True,
    ''' False, True) give row 0 = output 1 and row 1 = output 3.
    ''' </summary>
    Private Sub InitMappedOutput(ByRef vfreeOutputs() As Object)
        On Error Resume Next
        Dim index As Short
        Dim i As Short
        With cmbMappedOutput
            .Items.Clear()

            For i = 0 To 3
                If vfreeOutputs(i) = True Then
                    ' The label for output i comes from string id 10594 + i.
                    .Items.Insert(index, GetMultiString(10594 + (i)))
                    m_MappedOutputIndex(index) = i
                    index = index + 1
                End If

            Next i
        End With
    End Sub

    Private Sub EnableOnRelayType(ByRef bValue As Boolean)
        grpRelayType.Enabled = bValue
        optInput.Enabled = bValue
        optInputOutput.Enabled = bValue

        lblInput.Enabled = bValue
        lblInputOutput.Enabled = bValue

        lblMappedOutput.Enabled = bValue
        cmbMappedOutput.Enabled = bValue

        ' With no free outputs, the input-plus-output choice stays disabled even when bValue is
        ' True.
        If UBound(m_MappedOutputIndex) = 0 Then
            optInputOutput.Enabled = False
            lblInputOutput.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The order of entries here fixes the index ranges that Display uses to compute iOption.
    ''' </summary>
    Public Sub InitTypes()

        With cmbDevicetype
            .Items.Clear()
            .Items.Add(GetMultiString(10567)) 'Emergency-Panic 
            .Items.Add(GetMultiString(10568)) 'Emergency-Medical 
            .Items.Add(GetMultiString(2467)) 'Emergency-Supervisory 
            .Items.Add(GetMultiString(10571)) 'Door-Door 
            .Items.Add(GetMultiString(10572)) 'Door-Door with DCM
            .Items.Add(GetMultiString(10573)) 'Door-EMV
            .Items.Add(GetMultiString(10574)) 'Door-EMV with DCM
            .Items.Add(GetMultiString(10575)) 'Door-Motion with DCM
            .Items.Add(GetMultiString(10576)) 'Door-Glass-Break with DCM
            .Items.Add(GetMultiString(10577)) 'Smoke-Smoke 
            .Items.Add(GetMultiString(10578)) 'Smoke-Smoke with Pull station
            .Items.Add(GetMultiString(10579)) 'Smoke-Heat 
            .Items.Add(GetMultiString(10580)) 'Smoke-Duct 
            .Items.Add(GetMultiString(10581)) 'Smoke-Four Wire 
            .Items.Add(GetMultiString(10582)) 'Smoke-Four Wire with Pull Station 
            .Items.Add(GetMultiString(10584)) 'Smoke-Two Wire 
            .Items.Add(GetMultiString(10585)) 'Smoke-Sprinkler Vane 
            .Items.Add(GetMultiString(10586)) 'Smoke-Sprinkler Tamper 
            .Items.Add(GetMultiString(10587)) 'Smoke-Qualified Supervisory 
            .Items.Add(GetMultiString(10588)) 'Smoke-Gas 
            .Items.Add(GetMultiString(10589)) 'Trouble-Trouble 
            .Items.Add(GetMultiString(10590)) 'Trouble-Tamper 
            .Items.Add(GetMultiString(10591)) 'Trouble-AC Fail 
            .Items.Add(GetMultiString(10592)) 'Trouble-Power Warn 
            .Items.Add(GetMultiString(10593)) 'Trouble-Fault 
            .Items.Add(GetMultiString(10823)) 'Relay 
        End With
    End Sub
	
	Private Sub cmbDevicetype_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDevicetype.SelectedIndexChanged
		On Error Resume Next
        Dim bValue As Boolean

		' Relay controls are enabled only when the selected index equals RELAY_LIST_INDEX.
		' Checking optInput resets the mode through its CheckedChanged handler.
		If cmbDevicetype.SelectedIndex = RELAY_LIST_INDEX Then
            bValue = True
            EnableOnRelayType(bValue)
			optInput.Checked = True
		Else
            bValue = False
            EnableOnRelayType(bValue)
		End If
	End Sub

    Private Sub optInput_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optInput.CheckedChanged
        If eventSender.Checked Then
            grpMappedOutput.Visible = False
            ' Mode 1 means input only, and the mapped-output group is hidden.
            m_iInputOutput = 1
        End If
    End Sub

    Private Sub optInputOutput_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optInputOutput.CheckedChanged
        If eventSender.Checked Then
            grpMappedOutput.Visible = True
            m_iInputOutput = 2
            'set default value if none selected
            If m_iMappedOutput = 0 Or (m_iMappedOutput > 34 And m_iMappedOutput < 39) Then
                cmbMappedOutput.SelectedIndex = 0
            End If
        End If
    End Sub
    Private Sub cmbMappedOutput_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMappedOutput.SelectedIndexChanged


        ' Turns the visible row back into the real output number. A SelectedIndex of -1 raises an
        ' error here.
        m_iMappedOutput = m_MappedOutputIndex(cmbMappedOutput.SelectedIndex)

    End Sub
End Class
