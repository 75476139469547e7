<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomWirelessIDValidation
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.fraDevicetype = New System.Windows.Forms.GroupBox
        Me.cmbDevicetype = New System.Windows.Forms.ComboBox
        Me.lblDevicetype = New System.Windows.Forms.Label
        Me.fraPointType = New System.Windows.Forms.GroupBox
        Me.cmbPointtype = New System.Windows.Forms.ComboBox
        Me.lblPointType = New System.Windows.Forms.Label
        Me.cmdcancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.optInputOutput = New System.Windows.Forms.RadioButton
        Me.cmbMappedOutput = New System.Windows.Forms.ComboBox
        Me.lblMappedOutput = New System.Windows.Forms.Label
        Me.lblInputOutput = New System.Windows.Forms.Label
        Me.optInput = New System.Windows.Forms.RadioButton
        Me.grpRelayType = New System.Windows.Forms.GroupBox
        Me.grpMappedOutput = New System.Windows.Forms.Panel
        Me.lblInput = New System.Windows.Forms.Label
        Me.fraDevicetype.SuspendLayout()
        Me.fraPointType.SuspendLayout()
        Me.grpRelayType.SuspendLayout()
        Me.grpMappedOutput.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraDevicetype
        '
        Me.fraDevicetype.Controls.Add(Me.cmbDevicetype)
        Me.fraDevicetype.Controls.Add(Me.lblDevicetype)
        Me.fraDevicetype.Location = New System.Drawing.Point(12, 2)
        Me.fraDevicetype.Name = "fraDevicetype"
        Me.fraDevicetype.Size = New System.Drawing.Size(501, 80)
        Me.fraDevicetype.TabIndex = 5
        Me.fraDevicetype.TabStop = False
        Me.fraDevicetype.Text = "Device type Settings"
        '
        'cmbDevicetype
        '
        Me.cmbDevicetype.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDevicetype.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbDevicetype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDevicetype.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDevicetype.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDevicetype.Location = New System.Drawing.Point(139, 33)
        Me.cmbDevicetype.Name = "cmbDevicetype"
        Me.cmbDevicetype.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbDevicetype.Size = New System.Drawing.Size(353, 22)
        Me.cmbDevicetype.TabIndex = 1
        '
        'lblDevicetype
        '
        Me.lblDevicetype.BackColor = System.Drawing.SystemColors.Control
        Me.lblDevicetype.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDevicetype.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDevicetype.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDevicetype.Location = New System.Drawing.Point(20, 33)
        Me.lblDevicetype.Name = "lblDevicetype"
        Me.lblDevicetype.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDevicetype.Size = New System.Drawing.Size(113, 41)
        Me.lblDevicetype.TabIndex = 0
        Me.lblDevicetype.Text = "Device type"
        '
        'fraPointType
        '
        Me.fraPointType.Controls.Add(Me.cmbPointtype)
        Me.fraPointType.Controls.Add(Me.lblPointType)
        Me.fraPointType.Location = New System.Drawing.Point(14, 202)
        Me.fraPointType.Name = "fraPointType"
        Me.fraPointType.Size = New System.Drawing.Size(501, 80)
        Me.fraPointType.TabIndex = 6
        Me.fraPointType.TabStop = False
        Me.fraPointType.Text = "Point type Settings"
        '
        'cmbPointtype
        '
        Me.cmbPointtype.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPointtype.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPointtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPointtype.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPointtype.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPointtype.Location = New System.Drawing.Point(139, 33)
        Me.cmbPointtype.Name = "cmbPointtype"
        Me.cmbPointtype.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPointtype.Size = New System.Drawing.Size(353, 22)
        Me.cmbPointtype.TabIndex = 1
        '
        'lblPointType
        '
        Me.lblPointType.BackColor = System.Drawing.SystemColors.Control
        Me.lblPointType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPointType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPointType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPointType.Location = New System.Drawing.Point(20, 33)
        Me.lblPointType.Name = "lblPointType"
        Me.lblPointType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPointType.Size = New System.Drawing.Size(113, 41)
        Me.lblPointType.TabIndex = 0
        Me.lblPointType.Text = "Point type"
        '
        'cmdcancel
        '
        Me.cmdcancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdcancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdcancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdcancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdcancel.Location = New System.Drawing.Point(438, 299)
        Me.cmdcancel.Name = "cmdcancel"
        Me.cmdcancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdcancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdcancel.TabIndex = 8
        Me.cmdcancel.Text = "&Cancel"
        Me.cmdcancel.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(357, 299)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 7
        Me.cmdOK.Text = "&Ok"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'optInputOutput
        '
        Me.optInputOutput.BackColor = System.Drawing.SystemColors.Control
        Me.optInputOutput.Cursor = System.Windows.Forms.Cursors.Default
        Me.optInputOutput.Enabled = False
        Me.optInputOutput.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optInputOutput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optInputOutput.Location = New System.Drawing.Point(32, 64)
        Me.optInputOutput.Name = "optInputOutput"
        Me.optInputOutput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optInputOutput.Size = New System.Drawing.Size(17, 17)
        Me.optInputOutput.TabIndex = 6
        Me.optInputOutput.TabStop = True
        Me.optInputOutput.Text = "Option2"
        Me.optInputOutput.UseVisualStyleBackColor = False
        '
        'cmbMappedOutput
        '
        Me.cmbMappedOutput.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMappedOutput.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMappedOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMappedOutput.Enabled = False
        Me.cmbMappedOutput.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMappedOutput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMappedOutput.Location = New System.Drawing.Point(168, 16)
        Me.cmbMappedOutput.Name = "cmbMappedOutput"
        Me.cmbMappedOutput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbMappedOutput.Size = New System.Drawing.Size(129, 22)
        Me.cmbMappedOutput.TabIndex = 11
        '
        'lblMappedOutput
        '
        Me.lblMappedOutput.BackColor = System.Drawing.SystemColors.Control
        Me.lblMappedOutput.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMappedOutput.Enabled = False
        Me.lblMappedOutput.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMappedOutput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMappedOutput.Location = New System.Drawing.Point(8, 16)
        Me.lblMappedOutput.Name = "lblMappedOutput"
        Me.lblMappedOutput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMappedOutput.Size = New System.Drawing.Size(153, 33)
        Me.lblMappedOutput.TabIndex = 10
        Me.lblMappedOutput.Text = "Mapped To Output"
        '
        'lblInputOutput
        '
        Me.lblInputOutput.BackColor = System.Drawing.SystemColors.Control
        Me.lblInputOutput.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInputOutput.Enabled = False
        Me.lblInputOutput.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInputOutput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInputOutput.Location = New System.Drawing.Point(56, 64)
        Me.lblInputOutput.Name = "lblInputOutput"
        Me.lblInputOutput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInputOutput.Size = New System.Drawing.Size(121, 25)
        Me.lblInputOutput.TabIndex = 8
        Me.lblInputOutput.Text = "Input/Output"
        '
        'optInput
        '
        Me.optInput.BackColor = System.Drawing.SystemColors.Control
        Me.optInput.Cursor = System.Windows.Forms.Cursors.Default
        Me.optInput.Enabled = False
        Me.optInput.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optInput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optInput.Location = New System.Drawing.Point(32, 24)
        Me.optInput.Name = "optInput"
        Me.optInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optInput.Size = New System.Drawing.Size(17, 17)
        Me.optInput.TabIndex = 5
        Me.optInput.TabStop = True
        Me.optInput.Text = "Option1"
        Me.optInput.UseVisualStyleBackColor = False
        '
        'grpRelayType
        '
        Me.grpRelayType.BackColor = System.Drawing.SystemColors.Control
        Me.grpRelayType.Controls.Add(Me.optInput)
        Me.grpRelayType.Controls.Add(Me.optInputOutput)
        Me.grpRelayType.Controls.Add(Me.grpMappedOutput)
        Me.grpRelayType.Controls.Add(Me.lblInput)
        Me.grpRelayType.Controls.Add(Me.lblInputOutput)
        Me.grpRelayType.Enabled = False
        Me.grpRelayType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpRelayType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpRelayType.Location = New System.Drawing.Point(14, 88)
        Me.grpRelayType.Name = "grpRelayType"
        Me.grpRelayType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpRelayType.Size = New System.Drawing.Size(501, 97)
        Me.grpRelayType.TabIndex = 9
        Me.grpRelayType.TabStop = False
        Me.grpRelayType.Text = "Relay Type"
        '
        'grpMappedOutput
        '
        Me.grpMappedOutput.BackColor = System.Drawing.SystemColors.Control
        Me.grpMappedOutput.Controls.Add(Me.cmbMappedOutput)
        Me.grpMappedOutput.Controls.Add(Me.lblMappedOutput)
        Me.grpMappedOutput.Cursor = System.Windows.Forms.Cursors.Default
        Me.grpMappedOutput.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMappedOutput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpMappedOutput.Location = New System.Drawing.Point(187, 24)
        Me.grpMappedOutput.Name = "grpMappedOutput"
        Me.grpMappedOutput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpMappedOutput.Size = New System.Drawing.Size(305, 57)
        Me.grpMappedOutput.TabIndex = 9
        Me.grpMappedOutput.Visible = False
        '
        'lblInput
        '
        Me.lblInput.BackColor = System.Drawing.SystemColors.Control
        Me.lblInput.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInput.Enabled = False
        Me.lblInput.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInput.Location = New System.Drawing.Point(56, 24)
        Me.lblInput.Name = "lblInput"
        Me.lblInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInput.Size = New System.Drawing.Size(113, 17)
        Me.lblInput.TabIndex = 7
        Me.lblInput.Text = "Input Only"
        '
        'frmCustomWirelessIDValidation
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdcancel
        Me.ClientSize = New System.Drawing.Size(523, 332)
        Me.Controls.Add(Me.grpRelayType)
        Me.Controls.Add(Me.cmdcancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.fraPointType)
        Me.Controls.Add(Me.fraDevicetype)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCustomWirelessIDValidation"
        Me.Text = "frmCustomWirelessIDValidation"
        Me.fraDevicetype.ResumeLayout(False)
        Me.fraPointType.ResumeLayout(False)
        Me.grpRelayType.ResumeLayout(False)
        Me.grpMappedOutput.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
