' A dialog for setting whether a device type acts as input only or as input with a mapped output,
' built only when CUSTOMDIALOGS_NODB is 0. The constructor records a shared default instance, then
' attaches the event handlers. The two option buttons show or hide the mapped-output group and
' store the chosen mode in m_iInputOutput. EnableOnRelayType switches the relay controls together,
' but keeps the input-output choice off when m_MappedOutputIndex has an upper bound of zero.
Option Strict Off
Option Explicit On
#If CUSTOMDIALOGS_NODB = 0 Then

Friend Class frmWSNDeviceTypeInput
    Inherits System.Windows.Forms.Form
	Public Sub New()
		MyBase.New()
		' Only the first instance built can become the shared default, so later instances leave it
		' unchanged.
		If m_vb6FormDefInstance Is Nothing Then
			' This flag is set only while the DefInstance getter is constructing, so the instance
			' it builds is the one stored.
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' If the entry point lookup throws, for example when the assembly has no entry
				' point, the empty Catch leaves no default set.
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
		' Handlers are added after InitializeComponent, once the controls they attach to exist.
		AddHandler Me.Load, AddressOf frmWSNDeviceTypeInput_Load
		AddHandler cmbDeviceType.SelectedIndexChanged, AddressOf cmbDeviceType_SelectedIndexChanged
		AddHandler btnCancel.Click, AddressOf btnCancel_Click
		AddHandler btnOK.Click, AddressOf btnOK_Click
		AddHandler cmbMappedOutput.SelectedIndexChanged, AddressOf cmbMappedOutput_SelectedIndexChanged
	End Sub
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmWSNDeviceTypeInput
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmWSNDeviceTypeInput
		Get
			' A disposed default is replaced, so callers never receive a closed form.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmWSNDeviceTypeInput()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
	Private m_iStatus As Short
	Private m_iDeviceType As Short
	Private m_iMappedOutput As Short
	Private m_iInputOutput As Short
	Private m_SecurityLevels As Collection
	
	Private m_MappedOutputIndex() As Object
	
	' Constants
	Private Const RELAY_LIST_INDEX As Short = 5
	
	Private Sub optInput_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optInput.CheckedChanged
        If eventSender.Checked Then
            grpMappedOutput.Visible = False
            ' The mode is 1 for input only and 2 for input with a mapped output.
            m_iInputOutput = 1
        End If
	End Sub
	Private Sub optInputOutput_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optInputOutput.CheckedChanged
        If eventSender.Checked Then
            grpMappedOutput.Visible = True
            m_iInputOutput = 2
            
            ' With no mapped output, or a value from 35 to 38 (for example 36), the list resets to
            ' its first entry.
            If m_iMappedOutput = 0 Or (m_iMappedOutput > 34 And m_iMappedOutput < 39) Then
                cmbMappedOutput.SelectedIndex = 0
            End If
                
        End If
	End Sub
	
	
	Private Sub EnableOnRelayType(ByRef bValue As Boolean)
		grpRelayType.Enabled = bValue
        optInput.Enabled = bValue
        optInputOutput.Enabled = bValue
		lblInput.Enabled = bValue
		lblInputOutput.Enabled = bValue
		
		lblMappedOutput.Enabled = bValue
        cmbMappedOutput.Enabled = bValue

        ' An upper bound of 0 means the array has a single slot, and this check runs after the
        ' lines above, so it overrides bValue even when bValue is True.
        If UBound(m_MappedOutputIndex) = 0 Then
            optInputOutput.Enabled = False
            lblInputOutput.Enabled = False
        End If
	End Sub
	


End Class
#End If
