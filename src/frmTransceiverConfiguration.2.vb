' Keeps one shared instance of a configuration dialog, fills its two sensor drop-downs and
' captions with strings looked up by numeric ID through GetMultiString, and copies each
' drop-down's selected index into a field whenever the selection changes.
Option Strict Off
Option Explicit On
Friend Class frmTransceiverConfiguration
	Inherits System.Windows.Forms.Form
	
	Private Shared m_vb6FormDefInstance As frmTransceiverConfiguration
	Private Shared m_InitializingDefInstance As Boolean
	
	Private m_inertia As Short
	Private m_motion As Short
	Private m_iStatus As Short
	
	Public Shared Property DefInstance() As frmTransceiverConfiguration
		Get
			' A new form is built when none exists or the last one was disposed, so reopening
			' after closing gives fresh fields.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmTransceiverConfiguration()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	''' <summary>
	''' The order of the Adds fixes which index the handlers store: 0–1 for motion and 0–11 for
	''' inertia.
	''' </summary>
	Public Sub InitTypes()
		With cmbMotionSensor
			.Items.Add(GetMultiString(10643))
			.Items.Add(GetMultiString(10644))
		End With
		With cmbInertiaSensor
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
	
	Private Sub cmbInertiaSensor_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbInertiaSensor.SelectedIndexChanged
		' SelectedIndex is -1 when nothing is selected, so m_inertia can hold -1.
		m_inertia = CShort(cmbInertiaSensor.SelectedIndex)
	End Sub
	
	Private Sub cmbMotionSensor_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMotionSensor.SelectedIndexChanged
		m_motion = CShort(cmbMotionSensor.SelectedIndex)
	End Sub
	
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
