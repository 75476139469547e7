Partial Class frmWSNDeviceTypeOutput
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub

	Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmWSNDeviceTypeOutput))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        'This call is required by the Windows Form Designer.
        'Do not modify it using the code editor.
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = True
        Me.cmbDeviceType = New System.Windows.Forms.ComboBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.grpRelayType = New System.Windows.Forms.GroupBox()
        Me.optInput = New System.Windows.Forms.RadioButton()
        Me.optInputOutput = New System.Windows.Forms.RadioButton()
        Me.grpMappedPoint = New System.Windows.Forms.Panel()
        Me.cmbMappedPoint = New System.Windows.Forms.ComboBox()
        Me.lblMappedPoint = New System.Windows.Forms.Label()
        Me.lblInput = New System.Windows.Forms.Label()
        Me.lblInputOutput = New System.Windows.Forms.Label()
        Me.lblDeviceType = New System.Windows.Forms.Label()
        Me.Text = "WSN Zone Type"
        Me.ClientSize = New System.Drawing.Size(568, 216)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.ControlBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.Enabled = True
        Me.KeyPreview = False
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmWSNDeviceTypeOutput"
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
        Me.btnCancel.Location = New System.Drawing.Point(456, 176)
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
        Me.btnOK.Location = New System.Drawing.Point(352, 176)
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
        Me.grpMappedPoint.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grpMappedPoint.Size = New System.Drawing.Size(305, 57)
        Me.grpMappedPoint.Location = New System.Drawing.Point(216, 24)
        Me.grpMappedPoint.TabIndex = 9
        Me.grpMappedPoint.Visible = False
        Me.grpMappedPoint.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMappedPoint.BackColor = System.Drawing.SystemColors.Control
        Me.grpMappedPoint.Enabled = True
        Me.grpMappedPoint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpMappedPoint.Cursor = System.Windows.Forms.Cursors.Default
        Me.grpMappedPoint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpMappedPoint.Name = "grpMappedPoint"
        Me.cmbMappedPoint.Enabled = False
        Me.cmbMappedPoint.Size = New System.Drawing.Size(129, 21)
        Me.cmbMappedPoint.Location = New System.Drawing.Point(168, 16)
        Me.cmbMappedPoint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMappedPoint.TabIndex = 11
        Me.cmbMappedPoint.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMappedPoint.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMappedPoint.CausesValidation = True
        Me.cmbMappedPoint.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMappedPoint.IntegralHeight = True
        Me.cmbMappedPoint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMappedPoint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbMappedPoint.Sorted = False
        Me.cmbMappedPoint.TabStop = True
        Me.cmbMappedPoint.Visible = True
        Me.cmbMappedPoint.Name = "cmbMappedPoint"
        Me.lblMappedPoint.Text = "Mapped To Point"
        Me.lblMappedPoint.Enabled = False
        Me.lblMappedPoint.Size = New System.Drawing.Size(153, 33)
        Me.lblMappedPoint.Location = New System.Drawing.Point(8, 16)
        Me.lblMappedPoint.TabIndex = 10
        Me.lblMappedPoint.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMappedPoint.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMappedPoint.BackColor = System.Drawing.SystemColors.Control
        Me.lblMappedPoint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMappedPoint.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMappedPoint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMappedPoint.UseMnemonic = True
        Me.lblMappedPoint.Visible = True
        Me.lblMappedPoint.AutoSize = False
        Me.lblMappedPoint.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblMappedPoint.Name = "lblMappedPoint"
        Me.lblInput.Text = "Output"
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
        Me.grpRelayType.Controls.Add(grpMappedPoint)
        Me.grpRelayType.Controls.Add(lblInput)
        Me.grpRelayType.Controls.Add(lblInputOutput)
        Me.grpMappedPoint.Controls.Add(cmbMappedPoint)
        Me.grpMappedPoint.Controls.Add(lblMappedPoint)
    End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmbDeviceType As System.Windows.Forms.ComboBox
	Public WithEvents btnCancel As System.Windows.Forms.Button
	Public WithEvents btnOK As System.Windows.Forms.Button
	Public WithEvents optInput As System.Windows.Forms.RadioButton
	Public WithEvents optInputOutput As System.Windows.Forms.RadioButton
	Public WithEvents cmbMappedPoint As System.Windows.Forms.ComboBox
	Public WithEvents lblMappedPoint As System.Windows.Forms.Label
	Public WithEvents grpMappedPoint As System.Windows.Forms.Panel
	Public WithEvents lblInput As System.Windows.Forms.Label
	Public WithEvents lblInputOutput As System.Windows.Forms.Label
	Public WithEvents grpRelayType As System.Windows.Forms.GroupBox
	Public WithEvents lblDeviceType As System.Windows.Forms.Label
#End Region 
End Class
