' Dialog for choosing a wireless device type and, for relays, whether the relay is input only or
' input/output with a mapped output. Captions and list entries come from numbered GetMultiString
' lookups. A shared default instance is built on demand by DefInstance, and the constructor
' recognizes it through a flag. The option buttons set m_iInputOutput, and each output-list pick
' is turned into a stored number through m_MappedOutputIndex.
Option Strict Off
Option Explicit On

Friend Class frmWirelessDevicetypeEz300
	Inherits System.Windows.Forms.Form
	Private Shared m_vb6FormDefInstance As frmWirelessDevicetypeEz300
	''' <summary>
	''' True only while DefInstance is constructing, so the constructor adopts that new form as the
	''' default instance.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	Private m_iStatus As Short
	''' <summary>
	''' Maps each cmbMappedOutput position to the output number kept in m_iMappedOutput; an upper
	''' bound of zero, meaning one entry, turns off the input/output choice.
	''' </summary>
	Private m_MappedOutputIndex() As Object
	Const RELAY_LIST_INDEX As Short = 4
	Private m_iMappedOutput As Short
	''' <summary>
	''' 1 when input only is chosen, 2 for input/output.
	''' </summary>
	Private m_iInputOutput As Short

#Region "Upgrade Support "
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' Any failure reading the entry point is swallowed, so construction still
				' completes, just without becoming the default.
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
		AddHandler cmbDevicetype.SelectedIndexChanged, AddressOf cmbDevicetype_SelectedIndexChanged
		AddHandler cmdcancel.Click, AddressOf cmdcancel_Click
		AddHandler cmdOK.Click, AddressOf cmdOK_Click
	End Sub

	Public Shared Property DefInstance() As frmWirelessDevicetypeEz300
		Get
			' A disposed default is replaced, so reopening after the form was closed gets a fresh
			' form.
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
	''' m_MappedOutputIndex must already be dimensioned, since UBound is read. With a single mapped
	''' entry, the input/output button and label stay disabled even when bValue is True.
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

	Public Sub InitTypes()
        With Me.cmbDevicetype
            ' Clearing first keeps repeated calls from duplicating entries; each item's position
            ' follows the order of the 27 adds below.
            .Items.Clear()
            .Items.Add(GetMultiString(10567))
            .Items.Add(GetMultiString(10568))
            .Items.Add(GetMultiString(10569))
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
            .Items.Add(GetMultiString(10583))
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
            .Items.Add(GetMultiString(10823))
        End With
	End Sub
	Private Sub optInput_CheckedChanged(ByVal sender As Object, ByVal eventArgs As System.EventArgs) Handles optInput.CheckedChanged
		' Checked is late-bound here, and only the newly checked button acts, so the unchecking
		' event of the other button changes nothing.
		If CBool(sender.Checked) Then
			grpMappedOutput.Visible = False
			m_iInputOutput = 1
		End If
	End Sub

    Private Sub optInputOutput_CheckedChanged(ByVal sender As Object, ByVal eventArgs As System.EventArgs) Handles optInputOutput.CheckedChanged
        If CBool(sender.Checked) Then
            grpMappedOutput.Visible = True
            m_iInputOutput = 2
            ' A stored output of 0 or 35 through 38 is reset to list position 0, for example 36
            ' becomes m_MappedOutputIndex(0). Any other value, such as 12, is kept.
            If (m_iMappedOutput = 0) Or ((m_iMappedOutput > 34) And (m_iMappedOutput < 39)) Then
                'added checks to avoid changing to default output if change to IO comes from SetDeviceDefault
                Me.cmbMappedOutput.SelectedIndex = 0
            End If
        End If
    End Sub
    Private Sub cmbMappedOutput_SelectedIndexChanged(ByVal sender As Object, ByVal eventArgs As System.EventArgs) Handles cmbMappedOutput.SelectedIndexChanged
        ' Also runs when code sets SelectedIndex, including the reset above, so m_iMappedOutput
        ' follows the list.
        m_iMappedOutput = m_MappedOutputIndex(Me.cmbMappedOutput.SelectedIndex)
    End Sub
End Class
