Option Strict Off
Option Explicit On
Partial Friend Class frmWSNDeviceTypeInput
#Region "Windows Form Designer generated code "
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
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Form_Initialize_Renamed()
	End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmbDeviceType As System.Windows.Forms.ComboBox
    Public WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents optInput As System.Windows.Forms.RadioButton
    Public WithEvents optInputOutput As System.Windows.Forms.RadioButton
    Public WithEvents cmbMappedOutput As System.Windows.Forms.ComboBox
    Public WithEvents lblMappedOutput As System.Windows.Forms.Label
    Public WithEvents grpMappedOutput As System.Windows.Forms.Panel
    Public WithEvents lblInput As System.Windows.Forms.Label
    Public WithEvents lblInputOutput As System.Windows.Forms.Label
    Public WithEvents grpRelayType As System.Windows.Forms.GroupBox
    Public WithEvents lblDeviceType As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmWSNDeviceTypeInput))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ToolTip1.Active = True
        Me.cmbDeviceType = New System.Windows.Forms.ComboBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.grpRelayType = New System.Windows.Forms.GroupBox()
        Me.optInput = New System.Windows.Forms.RadioButton()
        Me.optInputOutput = New System.Windows.Forms.RadioButton()
        Me.grpMappedOutput = New System.Windows.Forms.Panel()
        Me.cmbMappedOutput = New System.Windows.Forms.ComboBox()
        Me.lblMappedOutput = New System.Windows.Forms.Label()
        Me.lblInput = New System.Windows.Forms.Label()
        Me.lblInputOutput = New System.Windows.Forms.Label()
        Me.lblDeviceType = New System.Windows.Forms.Label()
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Text = "WSN Zone Type"
        Me.ClientSize = New System.Drawing.Size(564, 216)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.ControlBox = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Enabled = True
        Me.KeyPreview = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmWSNDeviceTypeInput"
        Me.cmbDeviceType.Size = New System.Drawing.Size(345, 21)
        Me.cmbDeviceType.Location = New System.Drawing.Point(200, 24)
        Me.cmbDeviceType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDeviceType.TabIndex = 1
        Me.cmbDeviceType.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDeviceType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDeviceType.CausesValidation = True
        Me.cmbDeviceType.Enabled = True
        Me.cmbDeviceType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDeviceType.IntegralHeight = True
        Me.cmbDeviceType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbDeviceType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbDeviceType.Sorted = False
        Me.cmbDeviceType.TabStop = True
        Me.cmbDeviceType.Visible = True
        Me.cmbDeviceType.Name = "cmbDeviceType"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CancelButton = Me.btnCancel
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 25)
        Me.btnCancel.Location = New System.Drawing.Point(464, 176)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.CausesValidation = True
        Me.btnCancel.Enabled = True
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.TabStop = True
        Me.btnCancel.Name = "btnCancel"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnOK.Text = "OK"
        Me.AcceptButton = Me.btnOK
        Me.btnOK.Size = New System.Drawing.Size(81, 25)
        Me.btnOK.Location = New System.Drawing.Point(360, 176)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.CausesValidation = True
        Me.btnOK.Enabled = True
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOK.TabStop = True
        Me.btnOK.Name = "btnOK"
        Me.grpRelayType.Text = "Relay Type"
        Me.grpRelayType.Enabled = False
        Me.grpRelayType.Size = New System.Drawing.Size(529, 97)
        Me.grpRelayType.Location = New System.Drawing.Point(16, 64)
        Me.grpRelayType.TabIndex = 4
        Me.grpRelayType.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpRelayType.BackColor = System.Drawing.SystemColors.Control
        Me.grpRelayType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpRelayType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpRelayType.Visible = True
        Me.grpRelayType.Name = "grpRelayType"
        Me.optInput.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optInput.Text = "Option1"
        Me.optInput.Enabled = False
        Me.optInput.Size = New System.Drawing.Size(17, 17)
        Me.optInput.Location = New System.Drawing.Point(32, 24)
        Me.optInput.TabIndex = 5
        Me.optInput.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optInput.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optInput.BackColor = System.Drawing.SystemColors.Control
        Me.optInput.CausesValidation = True
        Me.optInput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optInput.Cursor = System.Windows.Forms.Cursors.Default
        Me.optInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optInput.Appearance = System.Windows.Forms.Appearance.Normal
        Me.optInput.TabStop = True
        Me.optInput.Checked = False
        Me.optInput.Visible = True
        Me.optInput.Name = "optInput"
        Me.optInputOutput.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optInputOutput.Text = "Option2"
        Me.optInputOutput.Enabled = False
        Me.optInputOutput.Size = New System.Drawing.Size(17, 17)
        Me.optInputOutput.Location = New System.Drawing.Point(32, 64)
        Me.optInputOutput.TabIndex = 6
        Me.optInputOutput.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optInputOutput.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optInputOutput.BackColor = System.Drawing.SystemColors.Control
        Me.optInputOutput.CausesValidation = True
        Me.optInputOutput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optInputOutput.Cursor = System.Windows.Forms.Cursors.Default
        Me.optInputOutput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optInputOutput.Appearance = System.Windows.Forms.Appearance.Normal
        Me.optInputOutput.TabStop = True
        Me.optInputOutput.Checked = False
        Me.optInputOutput.Visible = True
        Me.optInputOutput.Name = "optInputOutput"
        Me.grpMappedOutput.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grpMappedOutput.Size = New System.Drawing.Size(305, 57)
        Me.grpMappedOutput.Location = New System.Drawing.Point(216, 24)
        Me.grpMappedOutput.TabIndex = 9
        Me.grpMappedOutput.Visible = False
        Me.grpMappedOutput.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMappedOutput.BackColor = System.Drawing.SystemColors.Control
        Me.grpMappedOutput.Enabled = True
        Me.grpMappedOutput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpMappedOutput.Cursor = System.Windows.Forms.Cursors.Default
        Me.grpMappedOutput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpMappedOutput.Name = "grpMappedOutput"
        Me.cmbMappedOutput.Enabled = False
        Me.cmbMappedOutput.Size = New System.Drawing.Size(129, 21)
        Me.cmbMappedOutput.Location = New System.Drawing.Point(168, 16)
        Me.cmbMappedOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMappedOutput.TabIndex = 11
        Me.cmbMappedOutput.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMappedOutput.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMappedOutput.CausesValidation = True
        Me.cmbMappedOutput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMappedOutput.IntegralHeight = True
        Me.cmbMappedOutput.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMappedOutput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbMappedOutput.Sorted = False
        Me.cmbMappedOutput.TabStop = True
        Me.cmbMappedOutput.Visible = True
        Me.cmbMappedOutput.Name = "cmbMappedOutput"
        Me.lblMappedOutput.Text = "Mapped To Output"
        Me.lblMappedOutput.Enabled = False
        Me.lblMappedOutput.Size = New System.Drawing.Size(153, 33)
        Me.lblMappedOutput.Location = New System.Drawing.Point(8, 16)
        Me.lblMappedOutput.TabIndex = 10
        Me.lblMappedOutput.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMappedOutput.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMappedOutput.BackColor = System.Drawing.SystemColors.Control
        Me.lblMappedOutput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMappedOutput.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMappedOutput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMappedOutput.UseMnemonic = True
        Me.lblMappedOutput.Visible = True
        Me.lblMappedOutput.AutoSize = False
        Me.lblMappedOutput.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblMappedOutput.Name = "lblMappedOutput"
        Me.lblInput.Text = "Input Only"
        Me.lblInput.Enabled = False
        Me.lblInput.Size = New System.Drawing.Size(113, 17)
        Me.lblInput.Location = New System.Drawing.Point(56, 24)
        Me.lblInput.TabIndex = 7
        Me.lblInput.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInput.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblInput.BackColor = System.Drawing.SystemColors.Control
        Me.lblInput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInput.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInput.UseMnemonic = True
        Me.lblInput.Visible = True
        Me.lblInput.AutoSize = False
        Me.lblInput.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblInput.Name = "lblInput"
        Me.lblInputOutput.Text = "Input/Output"
        Me.lblInputOutput.Enabled = False
        Me.lblInputOutput.Size = New System.Drawing.Size(121, 25)
        Me.lblInputOutput.Location = New System.Drawing.Point(56, 64)
        Me.lblInputOutput.TabIndex = 8
        Me.lblInputOutput.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInputOutput.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblInputOutput.BackColor = System.Drawing.SystemColors.Control
        Me.lblInputOutput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInputOutput.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInputOutput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInputOutput.UseMnemonic = True
        Me.lblInputOutput.Visible = True
        Me.lblInputOutput.AutoSize = False
        Me.lblInputOutput.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblInputOutput.Name = "lblInputOutput"
        Me.lblDeviceType.Text = "DeviceType"
        Me.lblDeviceType.Size = New System.Drawing.Size(161, 25)
        Me.lblDeviceType.Location = New System.Drawing.Point(16, 24)
        Me.lblDeviceType.TabIndex = 0
        Me.lblDeviceType.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeviceType.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDeviceType.BackColor = System.Drawing.SystemColors.Control
        Me.lblDeviceType.Enabled = True
        Me.lblDeviceType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDeviceType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDeviceType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDeviceType.UseMnemonic = True
        Me.lblDeviceType.Visible = True
        Me.lblDeviceType.AutoSize = False
        Me.lblDeviceType.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblDeviceType.Name = "lblDeviceType"
        Me.Controls.Add(cmbDeviceType)
        Me.Controls.Add(btnCancel)
        Me.Controls.Add(btnOK)
        Me.Controls.Add(grpRelayType)
        Me.Controls.Add(lblDeviceType)
        Me.grpRelayType.Controls.Add(optInput)
        Me.grpRelayType.Controls.Add(optInputOutput)
        Me.grpRelayType.Controls.Add(grpMappedOutput)
        Me.grpRelayType.Controls.Add(lblInput)
        Me.grpRelayType.Controls.Add(lblInputOutput)
        Me.grpMappedOutput.Controls.Add(cmbMappedOutput)
        Me.grpMappedOutput.Controls.Add(lblMappedOutput)
    End Sub
#End Region 
End Class
