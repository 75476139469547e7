' Presents a modal dialog for choosing a WSN device type and, for LCD annunciators, whether the
' device is input only or input/output and which free input it maps to. Display fills the lists
' from a 32-entry free-input array and turns the caller's device code, mapped point and option
' into control selections. It then shows the form and, on OK, writes the chosen values back
' through its ByRef arguments. The OK and Cancel buttons only record a status and hide the form,
' which ends ShowDialog so Display can continue. The change handlers keep m_iInputOutput and
' m_iMappedPoint in step with the controls, and m_MappedInputIndex turns mapped-point list
' positions into one-based input numbers.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Friend Class frmWSNDeviceTypeOutput
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Default instance returned by DefInstance; the constructor claims it when it is created
	''' through DefInstance or when this form is the entry point's type.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmWSNDeviceTypeOutput
	Private Shared m_InitializingDefInstance As Boolean

	''' <summary>
	''' Set to 1 by OK and 2 by Cancel; Display reads it after ShowDialog returns to choose its
	''' result.
	''' </summary>
	Private m_iStatus As Short
	Private m_iDeviceType As Short
	Private m_iMappedPoint As Short
	''' <summary>
	''' 0 for none, 1 for input only, 2 for input/output; returned to the caller as the option
	''' value.
	''' </summary>
	Private m_iInputOutput As Short
	
	Private m_SecurityLevels As VB.Collection

	Dim iOutput As Short
	
	''' <summary>
	''' One-based input numbers in combo order, sized by Display with one spare trailing slot, so
	''' UBound equals the number of free inputs and is 0 when there are none.
	''' </summary>
	Dim m_MappedInputIndex() As Object
    Private Const RELAY_LIST_INDEX As Short = 2

    Public Sub New()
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
        InitializeComponent()
        Form_Initialize_Renamed()
    End Sub

    Public Shared Property DefInstance() As frmWSNDeviceTypeOutput
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' The flag makes the constructor store the new form as the default instance, so a
                ' missing or disposed form is replaced on the next access.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmWSNDeviceTypeOutput()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmWSNDeviceTypeOutput)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns 0 on OK, 1 on Cancel, or the error number if a step fails; vFreeInputs must hold at
    ''' least 32 entries, one per input.
    ''' </summary>
    Public Function Display(ByRef vDeviceType As Object, ByRef vMappedPoint As Object, ByRef vOption As Object, ByRef vFreeInputs() As Object, ByRef SecurityLevels As Object) As Integer

        On Error GoTo Err

        m_SecurityLevels = SecurityLevels

        InitDeviceTypes()

        Dim i As Short
        Dim lCount As Short
        For i = 0 To 31
            If vFreeInputs(i) = True Then
                lCount = lCount + 1
            End If
        Next i
        ' ReDim to the count gives count+1 slots, indices 0 to count; the last slot stays unused
        ' and the upper bound doubles as the free-input count in later checks.
        ReDim m_MappedInputIndex(lCount)

        InitMappedPoint(vFreeInputs)


        ' Setting the index fires cmbDeviceType_SelectedIndexChanged, which clears m_iMappedPoint
        ' for non-LCD types, so this must come before the mapped point is selected. EV40 codes
        ' above 19 map to position code minus 15 plus iOutput, e.g. code 22 gives 7 when iOutput
        ' is 0; codes such as 16, 17 and 19 fall to None.
        If CShort(vDeviceType) = 0 Then
            ' It's a None
            cmbDeviceType.SelectedIndex = 0
        ElseIf CShort(vDeviceType) = 5 Then
            ' Relay Module
            cmbDeviceType.SelectedIndex = 1
        ElseIf CShort(vDeviceType) = 8 Then
            ' LCD Annunciator
            cmbDeviceType.SelectedIndex = 2
        ElseIf CShort(vDeviceType) = 15 Then
            ' Fire-Lite Instrument
            cmbDeviceType.SelectedIndex = 3 + iOutput
        ElseIf CShort(vDeviceType) = 18 Then
            ' Omni Module
            cmbDeviceType.SelectedIndex = 4 + iOutput
        ElseIf CShort(vDeviceType) > 19 Then
            ' EV40
            cmbDeviceType.SelectedIndex = CShort(vDeviceType) - 15 + iOutput
        Else
            ' Default to None
            cmbDeviceType.SelectedIndex = 0
        End If

        ' Only inputs 1 to 32 are searched, and the loop stops before the spare slot; a point that
        ' is not a free input leaves the selection unchanged. Outside that range the first free
        ' input is chosen if any exist.
        If (vMappedPoint < 33) And (vMappedPoint > 0) Then
            For lCount = 0 To UBound(m_MappedInputIndex) - 1
                If m_MappedInputIndex(lCount) = CShort(vMappedPoint) Then
                    cmbMappedPoint.SelectedIndex = lCount
                End If
            Next lCount
        Else
            If UBound(m_MappedInputIndex) <> 0 Then
                cmbMappedPoint.SelectedIndex = 0
            End If
        End If

        ' Option 3 is treated like 0. This runs after the device-type handler, so it overrides the
        ' input-only default that handler sets for LCD annunciators; other values leave the
        ' controls as they are.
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

            Case 3
                optInput.Checked = False
                optInputOutput.Checked = False
                m_iInputOutput = 0

        End Select

        ' Repeats the relay-type enabling for code 8 now that the option buttons hold the caller's
        ' choice.
        If vDeviceType = 8 Then
            EnableOnRelayType(True)
            If optInputOutput.Checked Then
                grpMappedPoint.Visible = True
            End If
        End If

        Dim sMsg As String

        sMsg = GetMultiString(10638) 'WSN Zone Type
        Me.Text = sMsg

        ' Blocks until OK or Cancel hides the form; the Load handler runs here and sets the
        ' captions again.
        Me.ShowDialog()

        If (m_iStatus = 1) Then ' OK Button Pressed

            If cmbDeviceType.SelectedIndex = 0 Then  ' None
                vDeviceType = 0

            ElseIf cmbDeviceType.SelectedIndex = 1 Then ' Relay Module
                ' Relay modules return input only with mapped point 35, whatever the controls
                ' show.
                vDeviceType = 5
                m_iInputOutput = 1
                m_iMappedPoint = 35

            ElseIf cmbDeviceType.SelectedIndex = 2 Then ' LCD Annunciator
                vDeviceType = 8

            ElseIf cmbDeviceType.SelectedIndex = 3 Then ' Fire-Lite Instrument
                vDeviceType = 15

            ElseIf cmbDeviceType.SelectedIndex = 4 Then ' Omni Module
                vDeviceType = 18

            ElseIf cmbDeviceType.SelectedIndex > 4 Then
                ' EV40
                vDeviceType = cmbDeviceType.SelectedIndex + 15

            End If
            ' Positions above 4 become EV40 codes by adding 15, e.g. position 7 gives 22. The
            ' mapped point and option come from the fields the handlers maintain, not from the
            ' controls.
            vMappedPoint = m_iMappedPoint
            vOption = m_iInputOutput
            Display = 0
        Else ' Cancel Button Pressed
            Display = 1
        End If

try_exit:
        ' Cleanup runs after both normal completion and an error, and errors here are ignored so
        ' the result already set is kept.
        On Error Resume Next

        Dim SecurityLevel As NET_RpsTLB.ISecurity
        SecurityLevel = Nothing

        m_SecurityLevels = Nothing

        ' These globals are Nothing once the dialog returns.
        gDbObj = Nothing

        gErrObj = Nothing
        gString = Nothing

        Me.Close()

        Exit Function

Err:
        ' The error number becomes the return value, and Resume try_exit still runs the cleanup.
        Display = Err.Number
        Resume try_exit

    End Function
	Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        On Error Resume Next
        m_iStatus = 2
        ' Hiding rather than closing ends ShowDialog while leaving the controls readable by
        ' Display.
        Me.Hide()
	End Sub
	
	
	Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
        On Error Resume Next
        m_iStatus = 1
        Me.Hide()
	End Sub
	
	
	Private Sub cmbDeviceType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDeviceType.SelectedIndexChanged
        On Error Resume Next
        ' This dialog boxes is called when the user selects a zone
        '   in a group.  Therefore the acknowledge mode parameter
        '   does not need to be choosen b/c the mode is always
        '   changed when the user selects a new device type

        ' Enable the Relay Type frame if the device type is
        '   "LCD Annunciator"
        If cmbDeviceType.SelectedIndex = 2 Then
            EnableOnRelayType(True)
            If optInputOutput.Checked = True Then
                grpMappedPoint.Visible = True
                m_iInputOutput = 2
                ' Converts the list position to the one-based input number through
                ' m_MappedInputIndex.
                m_iMappedPoint = m_MappedInputIndex(cmbMappedPoint.SelectedIndex)
            Else
                m_iInputOutput = 1
                ' Input only becomes the default for LCD annunciators; checking it hides the
                ' mapped-point group through optInput_CheckedChanged.
                optInput.Checked = True
            End If
        Else
            EnableOnRelayType(False)
            ' Other device types carry no relay option and no mapped point.
            m_iInputOutput = 0
            m_iMappedPoint = 0
        End If

        '  General Device Parameters
        m_iDeviceType = cmbDeviceType.SelectedIndex
	End Sub
	
	
	''' <summary>
	''' Stores the one-based input number for the chosen position, e.g. position 1 with free inputs
	''' 2 and 5 stores 6; a failed lookup, such as index -1 after the list is cleared, is ignored.
	''' </summary>
	Private Sub cmbMappedPoint_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMappedPoint.SelectedIndexChanged
        On Error Resume Next
        ' Store the mapped Point
        m_iMappedPoint = m_MappedInputIndex(cmbMappedPoint.SelectedIndex)
	End Sub
	
	
	Private Sub Form_Initialize_Renamed()
		' Loads all of the application variables

        On Error Resume Next

        ' Errors are ignored so a failure here does not stop the form from being constructed.
        InitApplicationVariables()

    End Sub
	
	Private Sub frmWSNDeviceTypeOutput_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        VBLM_SetProperties()

        On Error Resume Next

        ' Centres the form on the primary screen by converting sizes to twips and back; only X and
        ' Y are applied, so the designed size is kept.
        Me.SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)

    End Sub
	
	
	''' <summary>
	''' Captions come from GetMultiString by numeric string ID, and a failed lookup leaves that
	''' caption unchanged.
	''' </summary>
	Private Sub VBLM_SetProperties()
		' Load strings based on the language selected

		On Error Resume Next

        Dim sMsg As String

        sMsg = GetMultiString(10638)
        Me.Text = sMsg

        sMsg = GetMultiString(119)
        btnCancel.Text = sMsg

        sMsg = GetMultiString(101)
        btnOK.Text = sMsg

        sMsg = GetMultiString(10630)
        lblDeviceType.Text = sMsg

        sMsg = GetMultiString(10631)
        grpRelayType.Text = sMsg

        sMsg = GetMultiString(10674)
        lblInput.Text = sMsg

        sMsg = GetMultiString(10633)
        lblInputOutput.Text = sMsg

        sMsg = GetMultiString(10635)
        lblMappedPoint.Text = sMsg

        On Error GoTo 0

    End Sub


    Private Sub InitDeviceTypes()

        On Error Resume Next

        Dim sMsg As String

        ' List order matters: Display maps positions 0 to 4 to codes 0, 5, 8, 15 and 18, and
        ' positions 5 to 15 to EV40 codes 20 to 30.
        With cmbDeviceType
            .Items.Clear()

            sMsg = GetMultiString(10566)
            .Items.Insert(0, sMsg)

            sMsg = GetMultiString(10636)
            .Items.Insert(1, sMsg)

            sMsg = GetMultiString(10637)
            .Items.Insert(2, sMsg)

            sMsg = GetMultiString(10578)
            .Items.Insert(.Items.Count, sMsg)

            sMsg = GetMultiString(10581)
            .Items.Add(sMsg)

            sMsg = GetMultiString(10583)
            .Items.Add(sMsg)

            sMsg = GetMultiString(10584)
            .Items.Add(sMsg)

            sMsg = GetMultiString(10585)
            .Items.Add(sMsg)

            sMsg = GetMultiString(10586)
            .Items.Add(sMsg)

            sMsg = GetMultiString(10587)
            .Items.Add(sMsg)

            sMsg = GetMultiString(10588)
            .Items.Add(sMsg)

            sMsg = GetMultiString(10589)
            .Items.Add(sMsg)

            sMsg = GetMultiString(10590)
            .Items.Add(sMsg)

            sMsg = GetMultiString(10591)
            .Items.Add(sMsg)

            sMsg = GetMultiString(10592)
            .Items.Add(sMsg)

            sMsg = GetMultiString(10593)
            .Items.Add(sMsg)

        End With

    End Sub
	
	Private Sub InitMappedPoint(ByRef vFreeInputs As Object)
		
		On Error Resume Next
		Dim i As Short
		Dim lCount As Short
        Dim sMsg As String

        ' Starts the option at none; Display sets it again afterwards.
        m_iInputOutput = 0
        lCount = 0

        With cmbMappedPoint
            .Items.Clear()
            For i = 0 To 31
                If vFreeInputs(i) = True Then
                    ' String IDs are consecutive per input, so input index 4 uses ID 10602.
                    sMsg = GetMultiString(10598 + i)
                    .Items.Insert(lCount, sMsg)
                    ' The slot keeps the one-based input number, not the list position. For
                    ' example, with free inputs 2 and 5, the list shows two entries and the array
                    ' holds {3, 6, 0}.
                    m_MappedInputIndex(lCount) = i + 1
                    lCount = lCount + 1
                End If
            Next i
        End With
	End Sub
	
	Private Sub optInput_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optInput.CheckedChanged
		If eventSender.Checked Then
			' "Input Only" was pressed
			'   Hide the "Mapped To Point" Combo and label
			grpMappedPoint.Visible = False
			m_iInputOutput = 1
		End If
	End Sub
	
	
	Private Sub optInputOutput_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optInputOutput.CheckedChanged
		If eventSender.Checked Then
			' "Input Output" was pressed
			'   Show the "Mapped To Point" Combo and label
			grpMappedPoint.Visible = True
			m_iInputOutput = 2
			' Selects the first free input when no usable point is held, including 35 to 38; this
			' fires cmbMappedPoint_SelectedIndexChanged, which stores that input's number.
			If m_iMappedPoint = 0 Or (m_iMappedPoint > 34 And m_iMappedPoint < 39) Then
				cmbMappedPoint.SelectedIndex = 0
			End If
		End If
	End Sub
	
	
	''' <summary>
	''' Turns all the relay-type controls on or off together.
	''' </summary>
	Private Sub EnableOnRelayType(ByRef bValue As Boolean)

        grpRelayType.Enabled = bValue
        optInput.Enabled = bValue
        optInputOutput.Enabled = bValue
        lblInput.Enabled = bValue
        lblInputOutput.Enabled = bValue
        lblMappedPoint.Enabled = bValue
        cmbMappedPoint.Enabled = bValue

        ' Relies on Display having sized m_MappedInputIndex first; an upper bound of 0 means no
        ' free input, so input/output cannot be chosen.
        If UBound(m_MappedInputIndex) = 0 Then
            ' No mapped inputs
            optInputOutput.Enabled = False
            lblInputOutput.Enabled = False
        End If

    End Sub

End Class
