' Holds the shared form instance and the relay-mode logic of a dialog that picks a device type
' and, for relays, an input or input/output mode with a mapped output. Choosing an option stores 1
' or 2 in m_iInputOutput and shows or hides the mapped-output group. The mapped-output combo's
' position is translated through m_MappedOutputIndex into m_iMappedOutput. InitTypes fills the
' device-type list, and EnableOnRelayType switches the relay controls on or off as a block.
Option Strict Off
Option Explicit On
Partial Friend Class frmWirelessIDDevicetypeEZ300

      Inherits System.Windows.Forms.Form

	Const Min As Double = 0
	Const Max As Double = 281474976710655
	
	Public Sub New()
		InitializeComponent()
		' These four handlers are attached here, while the option and mapped-output handlers use
		' Handles clauses, so both sets are live once the constructor returns.
		AddHandler Load, AddressOf frmWirelessIDDevicetypeEZ300_Load
		AddHandler btnCancel.Click, AddressOf btnCancel_Click
		AddHandler btnOk.Click, AddressOf btnOk_Click
		AddHandler cmbDevicetype.SelectedIndexChanged, AddressOf cmbDevicetype_SelectedIndexChanged
	End Sub

	Public Shared Property DefInstance() As frmWirelessIDDevicetypeEZ300
		Get
			' A disposed form is replaced, so reaching DefInstance after the dialog was closed
			' yields a fresh form instead of a dead one; m_InitializingDefInstance is True only
			' while that constructor runs.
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
	
	Private Sub EnableOnRelayType(ByRef bValue As Boolean)
		grpRelayType.Enabled = bValue
		optInput.Enabled = bValue
		optInputOutput.Enabled = bValue
		lblInput.Enabled = bValue
		lblInputOutput.Enabled = bValue
		lblMappedOutput.Enabled = bValue
		cmbMappedOutput.Enabled = bValue
		'UPGRADE_WARNING: Couldn't resolve default property of object m_MappedOutputIndex. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If UBound(m_MappedOutputIndex) = 0 Then
			' This runs after the blanket assignments above, so it overrides them: with UBound of
			' m_MappedOutputIndex at 0, the input/output choice stays disabled even when bValue is
			' True.
			optInputOutput.Enabled = False
			lblInputOutput.Enabled = False
		End If
	End Sub
	
	Public Sub InitTypes()
		With Me.cmbDevicetype
			' Clearing first keeps repeated calls from duplicating entries; the add order below
			' fixes each type's SelectedIndex.
			.Items.Clear()
			.Items.Add(modGeneral.GetMultiString(10829))
			.Items.Add(modGeneral.GetMultiString(10567))
			.Items.Add(modGeneral.GetMultiString(10568))
			.Items.Add(modGeneral.GetMultiString(10569))
			.Items.Add(modGeneral.GetMultiString(10571))
			.Items.Add(modGeneral.GetMultiString(10572))
			.Items.Add(modGeneral.GetMultiString(10573))
			.Items.Add(modGeneral.GetMultiString(10574))
			.Items.Add(modGeneral.GetMultiString(10575))
			.Items.Add(modGeneral.GetMultiString(10576))
			.Items.Add(modGeneral.GetMultiString(10577))
			.Items.Add(modGeneral.GetMultiString(10578))
			.Items.Add(modGeneral.GetMultiString(10579))
			.Items.Add(modGeneral.GetMultiString(10580))
			.Items.Add(modGeneral.GetMultiString(10581))
			.Items.Add(modGeneral.GetMultiString(10582))
			.Items.Add(modGeneral.GetMultiString(10583))
			.Items.Add(modGeneral.GetMultiString(10584))
			.Items.Add(modGeneral.GetMultiString(10585))
			.Items.Add(modGeneral.GetMultiString(10586))
			.Items.Add(modGeneral.GetMultiString(10587))
			.Items.Add(modGeneral.GetMultiString(10588))
			.Items.Add(modGeneral.GetMultiString(10589))
			.Items.Add(modGeneral.GetMultiString(10590))
			.Items.Add(modGeneral.GetMultiString(10591))
			.Items.Add(modGeneral.GetMultiString(10592))
			.Items.Add(modGeneral.GetMultiString(10593))
		End With

	End Sub
	
    Private Sub cmbMappedOutput_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMappedOutput.SelectedIndexChanged
        ' The combo position is only an index into m_MappedOutputIndex, so the combo items must be
        ' in the same order as that array.
        m_iMappedOutput = CType(m_MappedOutputIndex(cmbMappedOutput.SelectedIndex), Short)
    End Sub
	
    Private Sub optInput_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optInput.CheckedChanged
        'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If sender.Checked Then
            grpMappedOutput.Visible = False
            m_iInputOutput = 1
        End If
    End Sub

    Private Sub optInputOutput_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optInputOutput.CheckedChanged
        'UPGRADE_WARNING: Couldn't resolve default property of object sender. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If sender.Checked Then
            grpMappedOutput.Visible = True
            m_iInputOutput = 2
			' For example, with m_iMappedOutput at 36, switching to input/output selects the first
			' entry, and the change handler then stores m_MappedOutputIndex(0).
			If (m_iMappedOutput = 0) Or (m_iMappedOutput > 34 And m_iMappedOutput < 39) Then
				cmbMappedOutput.SelectedIndex = 0
			End If
        End If
    End Sub
	
#Region "Wizard related stuff"

#End Region 'Wizard related stuff

End Class
