' Shows a modal dialog where the user picks either a motion-sensor or an inertia-sensor setting.
' Display turns the caller's numeric value into a list position, shows only the frame that matches
' vName, then waits in ShowDialog until a button handler records OK or cancel and hides the form.
' On OK the chosen value goes back through the ByRef res. One shared instance is reused across
' calls, so control state carries over between them.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmTransceiverConfiguration
	Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmTransceiverConfiguration
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Hands out one shared form and builds a new one only the first time or after the old one was
	''' disposed. A hidden form is kept and reused. m_InitializingDefInstance is True only while
	''' that constructor runs.
	''' </summary>
	Public Shared Property DefInstance() As frmTransceiverConfiguration
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmTransceiverConfiguration()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmTransceiverConfiguration)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region

	Dim m_inertia As Short
	Dim m_motion As Short
	''' <summary>
	''' Holds OK_CLICKED or CANCEL_CLICKED as set by the button handlers, and Display reads it after
	''' ShowDialog returns.
	''' </summary>
	Dim m_iStatus As Short
	
	''' <summary>
	''' Returns 0 when the user confirms, 1 on cancel, or an error number. res is both the preset
	''' value and, on OK, the result.
	''' </summary>
	Public Function Display(ByRef vName As Short, ByRef res As Object) As Integer
        On Error GoTo ErrHandler
		Display = 1
        Dim lReturn As Integer
		
		lReturn = InitApplicationVariables()
        ' A nonzero code from initialisation is raised so that ErrHandler returns it.
        If lReturn Then Err.Raise(lReturn)

		' The lists must be filled before any SelectedIndex is set. Existing items are cleared
		' first, so each call on the same instance leaves one set.
		Call InitTypes()

        'maps the res as in context help (1-3 (motion), 4-15 (inertia))
        'to the control index (0-2, 0-11)
        If res < 5 Then
            Select Case vName
                Case cmbMotion, dsMOTIONSENSITIVITY, dsSENSITIVITY
                    ' For a motion kind, res 4 selects index 1, and other values below 5 are used
                    ' as the index directly, e.g. res 0 selects index 0.
                    If (res = 4) Then
                        cmbMotionSensor.SelectedIndex = res - 3
                    Else
                        cmbMotionSensor.SelectedIndex = res
                    End If
                Case dsINERTIA
                    cmbInertiaSensor.SelectedIndex = res
                Case Else
                    cmbMotionSensor.SelectedIndex = 0
            End Select
        Else
            ' Values of 5 and up go to the inertia list whatever vName is, e.g. res 9 selects
            ' index 5.
            cmbInertiaSensor.SelectedIndex = (res - 4)
        End If

        Select Case vName
            Case cmbMotion, dsMOTIONSENSITIVITY, dsSENSITIVITY
                fraInertiaSensor.Visible = False
                fraInertiaSensor.Enabled = False
                fraMotionSensor.Enabled = True
            Case dsINERTIA
                fraInertiaSensor.Enabled = True
                fraMotionSensor.Enabled = False
                fraMotionSensor.Visible = False
            Case Else
                fraInertiaSensor.Enabled = False
                fraMotionSensor.Enabled = False
                fraInertiaSensor.Visible = False
                fraMotionSensor.Visible = False
        End Select

        ' Preset to cancel so that closing the dialog any way other than OK counts as cancel.
        m_iStatus = CANCEL_CLICKED
        ' Blocks until a button hides the form. Hiding ends the modal loop without disposing the
        ' form.
        Me.ShowDialog()

        If m_iStatus = OK_CLICKED Then
            ' The inertia frame is checked first. If neither frame is enabled, res is left
            ' unchanged but 0 is still returned.
            If fraInertiaSensor.Enabled Then
                ' Indexes 0-3 are returned as they are and higher ones gain 4, e.g. index 5 gives
                ' res 9.
                If cmbInertiaSensor.SelectedIndex < 4 Then
                    res = cmbInertiaSensor.SelectedIndex
                Else
                    res = cmbInertiaSensor.SelectedIndex + 4
                End If
            Else
                If fraMotionSensor.Enabled Then
                    'maps the control index (0-2, 0-11) to the 
                    'res as in context help (1-3, 4-15)
                    If cmbMotionSensor.SelectedIndex = 1 Then
                        res = cmbMotionSensor.SelectedIndex + 3
                    Else
                        res = cmbMotionSensor.SelectedIndex
                    End If
                End If
            End If
            Display = 0
        Else
            Display = 1 ' User canceled dialog
        End If

ErrHandler_Exit:
        On Error Resume Next
        Exit Function

' Any runtime error, such as an index outside a list, ends here, and its number is returned
' instead of 0 or 1.
ErrHandler:
        Display = Err.Number
        Resume ErrHandler_Exit

	End Function 'Display
	
	Public Sub InitTypes()
        With cmbMotionSensor
            .Items.Clear()
            .Items.Add(GetMultiString(10643))
            .Items.Add(GetMultiString(10644))
        End With
        With cmbInertiaSensor
            .Items.Clear()
            .Items.Add(GetMultiString(10645))
            .Items.Add(GetMultiString(10646))
            .Items.Add(GetMultiString(10647))
            .Items.Add(GetMultiString(10648))
            .Items.Add(GetMultiString(10649))
            .Items.Add(GetMultiString(10650))
            .Items.Add(GetMultiString(10651))
            .Items.Add(GetMultiString(10652))
            .Items.Add(GetMultiString(10653))
            .Items.Add(GetMultiString(10654))
            .Items.Add(GetMultiString(10655))
            .Items.Add(GetMultiString(10656))
        End With
    End Sub
	
	''' <summary>
	''' Keeps m_inertia in step with the list, while Display reads SelectedIndex directly.
	''' </summary>
	Private Sub cmbInertiaSensor_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles cmbInertiaSensor.SelectedIndexChanged
		m_inertia = CShort(cmbInertiaSensor.SelectedIndex)
    End Sub
    Private Sub cmbMotionSensor_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMotionSensor.SelectedIndexChanged
        m_motion = CShort(cmbMotionSensor.SelectedIndex)
    End Sub
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdcancel.Click
        On Error Resume Next
        m_iStatus = CANCEL_CLICKED
        Me.Hide()
    End Sub
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        On Error Resume Next
        m_iStatus = OK_CLICKED
        Me.Hide()
    End Sub
    Private Sub frmTransceiverConfiguration_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Call VBLM_SetProperties()
        ' Centres the form on the primary screen by halving the free width and height. Only X and
        ' Y are applied, so the size is kept.
        Me.SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)
    End Sub
	''' <summary>
	''' Sets captions from the multi-language string table, and both range labels share one string.
	''' </summary>
	Private Sub VBLM_SetProperties()

        fraMotionSensor.Text = GetMultiString(10639)
        fraInertiaSensor.Text = GetMultiString(10641)
        cmdcancel.Text = GetMultiString(119)
        cmdOK.Text = GetMultiString(101)
        Me.Text = GetMultiString(10642)
        lblInertiaRange.Text = GetMultiString(10640)
        lblSensitivityRange.Text = GetMultiString(10640)
	End Sub
End Class
