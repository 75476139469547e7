''' <summary>
''' A modal dialog for confirming or changing a wireless device's device type and point type, and
''' for one device type, whether it is input-only or input/output with a mapped output. Display
''' fills the combo boxes and turns the incoming codes into combo indexes. It then shows the form
''' modally and, on OK, turns the chosen indexes back into codes and writes them to its ByRef
''' arguments. The OK and Cancel handlers only set m_iStatus and hide the form, which ends
''' ShowDialog. The selection handlers keep m_iInputOutput and m_iMappedOutput current for Display
''' to read.
''' </summary>
Friend Class frmCustomWirelessIDValidation
    Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmCustomWirelessIDValidation
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmCustomWirelessIDValidation
        Get
            ' A new instance is built when none exists or the last one was disposed, so callers
            ' always get a usable form.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmCustomWirelessIDValidation()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmCustomWirelessIDValidation)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' 1 means OK and 2 means cancel; Display reads it after ShowDialog returns.
    ''' </summary>
    Private m_iStatus As Short
    ''' <summary>
    ''' Maps each position in cmbMappedOutput to its output number (0 to 3); sized by Display before
    ''' anything reads UBound on it.
    ''' </summary>
    Private m_MappedOutputIndex() As Object
    Private Const RELAY_LIST_INDEX As Short = 4 'this index came from the Rps

    ''' <summary>
    ''' Output number of the current mapped-output selection, handed back through vMappedOutput.
    ''' </summary>
    Private m_iMappedOutput As Short
    ''' <summary>
    ''' 1 for input only, 2 for input/output, set by the option button handlers.
    ''' </summary>
    Private m_iInputOutput As Short
    ''' <summary>
    ''' Returns 0 on OK, 1 on cancel, or the error number if anything raised; the ByRef arguments
    ''' change only on OK, and vfreeOutputs must hold at least four elements.
    ''' </summary>
    Public Function Display(ByRef vDevicetype As Short, ByRef vPointtype As Object, ByRef vInputOutput As Object, ByRef vfreeOutputs() As Object, ByRef vMappedOutput As Object) As Integer
        On Error GoTo PROC_ERR

        Dim i As Short
        Dim iCount As Short
        Dim lResult As Integer

        ' A failure here is raised into PROC_ERR, so Display returns the code without showing the
        ' form.
        lResult = InitApplicationVariables()
        If lResult <> 0 Then Err.Raise(lResult)

        Call InitTypes()

        'Select the right Pointtype
        If vPointtype <> 0 Then
            ' Codes 1 to 4 map to indexes 0 to 3, codes 6 to 9 map two lower (7 gives index 5),
            ' and codes from 11 map three lower (12 gives index 9), matching the reverse
            ' arithmetic after ShowDialog.
            If vPointtype < 5 Then
                cmbPointtype.SelectedIndex = CShort(vPointtype) - 1 'unolike the Rps, output=1 = > index=1-1
            ElseIf vPointtype < 10 Then 'else if PointType between (inputs, outputs, flags not attached) = (5,6,7,8,9) then
                cmbPointtype.SelectedIndex = CShort(vPointtype) - 2 'ComboBox index is between (3-4),... ,(7-8)
            Else
                cmbPointtype.SelectedIndex = CShort(vPointtype) - 3 'ComboBox index is between (9-14), first flag 3 then lights 1 then bacvalues
            End If
        Else
            cmbPointtype.SelectedIndex = 0
        End If

        'Check to see if the cmbMappedOutput isn't empty
        'free output
        For i = 0 To 4 - 1
            If vfreeOutputs(i) = True Then
                iCount = iCount + 1
            End If
        Next
        ' ReDim(iCount) creates iCount+1 slots, so UBound equals the number of free outputs and
        ' EnableOnRelayType can test it for zero.
        ReDim m_MappedOutputIndex(iCount)

        Call InitMappedOutput(vfreeOutputs)

        ' Set only after the array is sized, because changing SelectedIndex fires
        ' cmbDevicetype_SelectedIndexChanged, which calls EnableOnRelayType and reads UBound; e.g.
        ' code 8 gives index 4, code 20 gives 14, and codes 32 and up leave the selection
        ' unchanged.
        If vDevicetype = 0 Then
            cmbDevicetype.SelectedIndex = vDevicetype
        ElseIf vDevicetype < 4 Then  'Select the right DeviceType
            cmbDevicetype.SelectedIndex = vDevicetype - 1
        ElseIf vDevicetype < 12 Then      '4 m_SelectedIndex+7 m_SelectedIndex' + 4
            cmbDevicetype.SelectedIndex = vDevicetype - 4
        ElseIf vDevicetype < 20 Then    '12 m_SelectedIndex+7 m_SelectedIndex' + 5
            cmbDevicetype.SelectedIndex = vDevicetype - 5
        ElseIf vDevicetype < 32 Then    '20 m_SelectedIndex+4 m_SelectedIndex' + 6
            cmbDevicetype.SelectedIndex = vDevicetype - 6
        End If

        ' Code 8 lands on index 4, whose handler checks optInput; checking optInputOutput
        ' afterwards overrides that and may default the mapped output, then the loop picks the
        ' entry whose stored output number equals vMappedOutput.
        If vDevicetype = 8 And vInputOutput = 2 Then
            Call EnableOnRelayType(True)
            optInputOutput.Checked = True
            'Select the right MappedOutput
            For i = 0 To UBound(m_MappedOutputIndex) - 1
                If m_MappedOutputIndex(i) = CShort(vMappedOutput) Then
                    cmbMappedOutput.SelectedIndex = i
                End If
            Next
        End If

        ' Defaulting to cancel means closing the window without OK makes Display return 1.
        m_iStatus = 2 'cancel, until OK is pressed
        ' Blocks until a button handler hides the form; the controls keep their selections for the
        ' reads below.
        Call Me.ShowDialog()

        If m_iStatus = 1 Then
            If cmbPointtype.SelectedIndex < 4 Then
                vPointtype = cmbPointtype.SelectedIndex + 1  'index between( 1...4)
            ElseIf cmbPointtype.SelectedIndex < 8 Then
                vPointtype = cmbPointtype.SelectedIndex + 2
            Else
                vPointtype = cmbPointtype.SelectedIndex + 3
            End If

            ' Index 0 to 2 gives codes 1 to 3, 3 to 7 gives 7 to 11, 8 to 14 gives 13 to 19, and
            ' 15 to 25 gives 21 to 31, so index 4 gives 8.
            If cmbDevicetype.SelectedIndex < 3 Then 'disregarding the zero case provided by the idDevice_Iram
                vDevicetype = cmbDevicetype.SelectedIndex + 1 'index between 1....3            i = 3
            ElseIf cmbDevicetype.SelectedIndex < 8 Then
                vDevicetype = cmbDevicetype.SelectedIndex + 4 'index between 7...11
            ElseIf cmbDevicetype.SelectedIndex < 15 Then
                vDevicetype = cmbDevicetype.SelectedIndex + 5
            ElseIf cmbDevicetype.SelectedIndex < 26 Then
                vDevicetype = cmbDevicetype.SelectedIndex + 6
            Else
                vDevicetype = 0
            End If



            ' Both values are returned even when the chosen device type has no relay controls
            ' enabled.
            vInputOutput = m_iInputOutput
            vMappedOutput = m_iMappedOutput

            Display = 0
        Else
            Display = 1
        End If

PROC_EXIT:
        On Error Resume Next
        Exit Function
PROC_ERR:
        ' The error number becomes the return value, and Resume PROC_EXIT clears the error before
        ' leaving.
        Display = Err.Number
        Resume PROC_EXIT
        Resume

    End Function
    ''' <summary>
    ''' Only outputs flagged free are listed, in order, each labeled by string id 10594 plus its
    ''' number; e.g. flags {False, True, False, True} give two items, and m_MappedOutputIndex starts
    ''' {1, 3}.
    ''' </summary>
    Private Sub InitMappedOutput(ByRef vfreeOutputs() As Object)
        On Error Resume Next
        Dim i As Short
        Dim j As Short
        With cmbMappedOutput
            .Items.Clear()

            For j = 0 To 4 - 1
                If vfreeOutputs(j) = True Then
                    'Load outputs first
                    .Items.Insert(i, GetMultiString(10594 + j))
                    m_MappedOutputIndex(i) = j
                    i = i + 1
                End If
            Next
        End With
    End Sub
    ''' <summary>
    ''' The order of these items must match the index arithmetic in Display: 26 device types and 12
    ''' point types.
    ''' </summary>
    Sub InitTypes()
        With Me.cmbDevicetype
            .Items.Clear()
            .Items.Add(GetMultiString(10567)) 'DEV_UNDEFINED
            .Items.Add(GetMultiString(10568)) 'DEV_THERMOSTAT
            .Items.Add(GetMultiString(2467)) 'DEV_FP_THERMOSTAT
            .Items.Add(GetMultiString(10571)) 'DEV_BACNET_CONTROLLER
            .Items.Add(GetMultiString(10572)) 'DEV_TEC
            .Items.Add(GetMultiString(10573)) 'DEV_DGP_STANDARD
            .Items.Add(GetMultiString(10574)) 'DEV_DGP_VAV
            .Items.Add(GetMultiString(10575)) 'DEV_FP_VAV
            .Items.Add(GetMultiString(10576)) 'DEV_TOTALOFFSET_VAV
            .Items.Add(GetMultiString(10577)) 'DEV_6_INPUTS
            .Items.Add(GetMultiString(10578)) 'DEV_8_INPUTS
            .Items.Add(GetMultiString(10579)) 'DEV_8_INPUTS_IO
            .Items.Add(GetMultiString(10580)) 'DEV_N2_RELAY
            .Items.Add(GetMultiString(10581)) 'DEV_N2_DIMMER
            .Items.Add(GetMultiString(10582)) 'DEV_LON_RELAY
            .Items.Add(GetMultiString(10584)) 'DEV_DIMMER
            .Items.Add(GetMultiString(10585)) 'DEV_BRIDGES
            .Items.Add(GetMultiString(10586)) 'DEV_VIRTUALS
            .Items.Add(GetMultiString(10587)) 'DEV_FP_VISTABLANK_VAV
            .Items.Add(GetMultiString(10588)) 'DEV_FP_VAVCB
            .Items.Add(GetMultiString(10589)) 'DEV_VAV_COMMSTAT
            .Items.Add(GetMultiString(10590)) 'DEV_TOTALOFFSET_VAV_594
            .Items.Add(GetMultiString(10591)) 'DEV_MP_VAV61X
            .Items.Add(GetMultiString(10592)) 'DEV_MP_HVAC
            .Items.Add(GetMultiString(10593)) 'DEV_NC_VAV
            .Items.Add(GetMultiString(10823)) 'DEV_SINGLE_DUCT_VAV
        End With

        With Me.cmbPointtype
            .Items.Clear()
            .Items.Add(GetMultiString(10943)) 'PT_OUTPUT
            .Items.Add(GetMultiString(10944)) 'PT_HOLD_VALUE
            .Items.Add(GetMultiString(10945)) 'PT_ANALOG_OUTPUT
            .Items.Add(GetMultiString(10946)) 'PT_ANALOG_VALUE
            .Items.Add(GetMultiString(10948)) 'PT_INPUT
            .Items.Add(GetMultiString(10949)) 'PT_TEMP_INPUT
            .Items.Add(GetMultiString(10950)) 'PT_ANTI_SHORT_INPUT
            .Items.Add(GetMultiString(10951)) 'PT_TIMED_OVER_RIDE_ON
            .Items.Add(GetMultiString(10952)) 'PT_TIMED_OVER_RIDE_OFF
            .Items.Add(GetMultiString(10953)) 'PT_HOLIDAY
            .Items.Add(GetMultiString(10954)) 'PT_ONE_SHOT
            .Items.Add(GetMultiString(10955)) 'PT_MIN_ON_OFF
        End With

    End Sub

    ''' <summary>
    ''' Hide rather than Close keeps the form alive, so Display can still read its selections after
    ''' ShowDialog returns.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        On Error Resume Next
        m_iStatus = 1 'ok
        Me.Hide()

    End Sub

    Private Sub cmdcancel_Click(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdcancel.Click
        On Error Resume Next
        m_iStatus = 2 'cancel
        Me.Hide()
    End Sub

    Private Sub frmCustomWirelessIDValidation_Load(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Call VBLM_SetProperties()
        ' Centers the form on the primary screen; only X and Y are applied, so the size stays as
        ' designed.
        Call Me.SetBounds(Compatibility.VB6.TwipsToPixelsX((Compatibility.VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - Compatibility.VB6.PixelsToTwipsX(Me.Width)) / 2), Compatibility.VB6.TwipsToPixelsY((Compatibility.VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - Compatibility.VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, System.Windows.Forms.BoundsSpecified.X Or System.Windows.Forms.BoundsSpecified.Y)
    End Sub
    Private Sub VBLM_SetProperties()

        Me.cmdcancel.Text = GetMultiString(119) 'Cancel
        Me.cmdOK.Text = GetMultiString(101) 'Ok

        Me.Text = GetMultiString(10956) 'Validation of Wireless device and Point types
        Me.fraDevicetype.Text = GetMultiString(10957) 'Device type Settings
        Me.fraPointType.Text = GetMultiString(10958) 'Point type Settings
        Me.lblDevicetype.Text = GetMultiString(10959) 'Device type
        Me.lblPointType.Text = GetMultiString(10960) 'Point type

        Me.grpRelayType.Text = GetMultiString(10631) 'Relay Type
        Me.lblInput.Text = GetMultiString(10632) 'Input Only
        Me.lblInputOutput.Text = GetMultiString(10633) 'Input/Output
        Me.lblMappedOutput.Text = GetMultiString(10634) 'Mapped To Output

    End Sub

    Private Sub cmbMappedOutput_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMappedOutput.SelectedIndexChanged
        ' Turns the combo position into an output number through the table filled by
        ' InitMappedOutput.
        m_iMappedOutput = CShort(m_MappedOutputIndex(cmbMappedOutput.SelectedIndex))
    End Sub

    Private Sub cmbDevicetype_SelectedIndexChanged(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDevicetype.SelectedIndexChanged
        On Error Resume Next

        ' Index 4 corresponds to device code 8 in Display's mapping; selecting it enables the
        ' relay controls and defaults to input-only, while any other index disables them.
        If cmbDevicetype.SelectedIndex = 4 Then 'CONTACT_CLOSURE
            Call EnableOnRelayType(True)
            optInput.Checked = True
        Else
            Call EnableOnRelayType(False)
        End If
    End Sub

    Private Sub EnableOnRelayType(ByRef bValue As Boolean)
        Me.grpRelayType.Enabled = bValue
        Me.optInput.Enabled = bValue
        Me.optInputOutput.Enabled = bValue
        Me.lblInput.Enabled = bValue
        Me.lblInputOutput.Enabled = bValue
        Me.lblMappedOutput.Enabled = bValue
        Me.cmbMappedOutput.Enabled = bValue

        'No output available
        If UBound(m_MappedOutputIndex) = 0 Then
            Me.optInputOutput.Enabled = False
            Me.lblInputOutput.Enabled = False
        End If

    End Sub

    Private Sub optInput_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optInput.CheckedChanged
        If sender.Checked Then
            ' Input-only has no mapped output, so its group is hidden.
            Me.grpMappedOutput.Visible = False
            m_iInputOutput = 1
        End If
    End Sub

    Private Sub optInputOutput_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optInputOutput.CheckedChanged
        If sender.Checked Then
            Me.grpMappedOutput.Visible = True
            m_iInputOutput = 2

            'Choose the default value if none selected
            If m_iMappedOutput = 0 Or (m_iMappedOutput > 34 And m_iMappedOutput < 39) Then
                cmbMappedOutput.SelectedIndex = 0
            End If

        End If
    End Sub
End Class
