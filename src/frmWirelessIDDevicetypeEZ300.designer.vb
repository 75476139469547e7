<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWirelessIDDevicetypeEZ300
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents btnCancel As System.Windows.Forms.Button
	Public WithEvents btnOk As System.Windows.Forms.Button
	Public WithEvents lblIncrement As System.Windows.Forms.Label
	Public WithEvents lblRange As System.Windows.Forms.Label
	Public WithEvents txtRanges As System.Windows.Forms.TextBox
    Public WithEvents fraWirelessPointID As System.Windows.Forms.GroupBox
    Public WithEvents txtIncrement As System.Windows.Forms.TextBox
    Public WithEvents cmbDevicetype As System.Windows.Forms.ComboBox
    Public WithEvents lblDevicetype As System.Windows.Forms.Label
    Friend WithEvents fraDevicetype As System.Windows.Forms.GroupBox
    Public WithEvents txtValue As System.Windows.Forms.TextBox
    Public WithEvents grpRelayType As System.Windows.Forms.GroupBox
    Public WithEvents optInput As System.Windows.Forms.RadioButton
    Public WithEvents optInputOutput As System.Windows.Forms.RadioButton
    Public WithEvents grpMappedOutput As System.Windows.Forms.Panel
    Public WithEvents cmbMappedOutput As System.Windows.Forms.ComboBox
    Public WithEvents lblMappedOutput As System.Windows.Forms.Label
    Public WithEvents lblInput As System.Windows.Forms.Label
    Public WithEvents lblInputOutput As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.btnCancel = New System.Windows.Forms.Button()
		Me.btnOk = New System.Windows.Forms.Button()
		Me.lblIncrement = New System.Windows.Forms.Label()
		Me.lblRange = New System.Windows.Forms.Label()
		Me.txtRanges = New System.Windows.Forms.TextBox()
		Me.fraWirelessPointID = New System.Windows.Forms.GroupBox()
		Me.txtValue = New System.Windows.Forms.TextBox()
		Me.txtIncrement = New System.Windows.Forms.TextBox()
		Me.cmbDevicetype = New System.Windows.Forms.ComboBox()
		Me.lblDevicetype = New System.Windows.Forms.Label()
		Me.fraDevicetype = New System.Windows.Forms.GroupBox()
		Me.grpRelayType = New System.Windows.Forms.GroupBox()
		Me.optInput = New System.Windows.Forms.RadioButton()
		Me.optInputOutput = New System.Windows.Forms.RadioButton()
		Me.grpMappedOutput = New System.Windows.Forms.Panel()
		Me.cmbMappedOutput = New System.Windows.Forms.ComboBox()
		Me.lblMappedOutput = New System.Windows.Forms.Label()
		Me.lblInput = New System.Windows.Forms.Label()
		Me.lblInputOutput = New System.Windows.Forms.Label()
		Me.fraWirelessPointID.SuspendLayout()
		Me.fraDevicetype.SuspendLayout()
		Me.grpRelayType.SuspendLayout()
		Me.grpMappedOutput.SuspendLayout()
		Me.SuspendLayout()
		'
		'btnCancel
		'
		Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
		Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnCancel.Location = New System.Drawing.Point(432, 382)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnCancel.Size = New System.Drawing.Size(75, 23)
		Me.btnCancel.TabIndex = 3
		Me.btnCancel.Text = "&Cancel"
		Me.btnCancel.UseVisualStyleBackColor = False
		'
		'btnOk
		'
		Me.btnOk.BackColor = System.Drawing.SystemColors.Control
		Me.btnOk.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnOk.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnOk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnOk.Location = New System.Drawing.Point(348, 382)
		Me.btnOk.Name = "btnOk"
		Me.btnOk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnOk.Size = New System.Drawing.Size(75, 23)
		Me.btnOk.TabIndex = 2
		Me.btnOk.Text = "&Ok"
		Me.btnOk.UseVisualStyleBackColor = False
		'
		'lblIncrement
		'
		Me.lblIncrement.BackColor = System.Drawing.SystemColors.Control
		Me.lblIncrement.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIncrement.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblIncrement.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIncrement.Location = New System.Drawing.Point(8, 63)
		Me.lblIncrement.Name = "lblIncrement"
		Me.lblIncrement.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIncrement.Size = New System.Drawing.Size(81, 25)
		Me.lblIncrement.TabIndex = 3
		Me.lblIncrement.Text = "Increment:"
		'
		'lblRange
		'
		Me.lblRange.BackColor = System.Drawing.SystemColors.Control
		Me.lblRange.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRange.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRange.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRange.Location = New System.Drawing.Point(6, 88)
		Me.lblRange.Name = "lblRange"
		Me.lblRange.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRange.Size = New System.Drawing.Size(89, 25)
		Me.lblRange.TabIndex = 4
		Me.lblRange.Text = "Ranges"
		'
		'txtRanges
		'
		Me.txtRanges.AcceptsReturn = True
		Me.txtRanges.BackColor = System.Drawing.SystemColors.ActiveBorder
		Me.txtRanges.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRanges.Enabled = False
		Me.txtRanges.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRanges.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRanges.Location = New System.Drawing.Point(24, 115)
		Me.txtRanges.MaxLength = 0
		Me.txtRanges.Multiline = True
		Me.txtRanges.Name = "txtRanges"
		Me.txtRanges.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRanges.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtRanges.Size = New System.Drawing.Size(281, 49)
		Me.txtRanges.TabIndex = 2
		Me.txtRanges.Text = "Text1"
		'
		'fraWirelessPointID
		'
		Me.fraWirelessPointID.BackColor = System.Drawing.SystemColors.Control
		Me.fraWirelessPointID.Controls.Add(Me.txtValue)
		Me.fraWirelessPointID.Controls.Add(Me.txtRanges)
		Me.fraWirelessPointID.Controls.Add(Me.txtIncrement)
		Me.fraWirelessPointID.Controls.Add(Me.lblIncrement)
		Me.fraWirelessPointID.Controls.Add(Me.lblRange)
		Me.fraWirelessPointID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraWirelessPointID.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraWirelessPointID.Location = New System.Drawing.Point(12, 12)
		Me.fraWirelessPointID.Name = "fraWirelessPointID"
		Me.fraWirelessPointID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraWirelessPointID.Size = New System.Drawing.Size(501, 175)
		Me.fraWirelessPointID.TabIndex = 0
		Me.fraWirelessPointID.TabStop = False
		Me.fraWirelessPointID.Text = "Wireless Point ID"
		'
		'txtValue
		'
		Me.txtValue.AcceptsReturn = True
		Me.txtValue.BackColor = System.Drawing.SystemColors.Window
		Me.txtValue.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtValue.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtValue.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtValue.Location = New System.Drawing.Point(11, 29)
		Me.txtValue.MaxLength = 0
		Me.txtValue.Name = "txtValue"
		Me.txtValue.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtValue.Size = New System.Drawing.Size(468, 20)
		Me.txtValue.TabIndex = 0
		'
		'txtIncrement
		'
		Me.txtIncrement.AcceptsReturn = True
		Me.txtIncrement.BackColor = System.Drawing.SystemColors.ActiveBorder
		Me.txtIncrement.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIncrement.Enabled = False
		Me.txtIncrement.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtIncrement.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIncrement.Location = New System.Drawing.Point(80, 63)
		Me.txtIncrement.MaxLength = 0
		Me.txtIncrement.Name = "txtIncrement"
		Me.txtIncrement.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIncrement.Size = New System.Drawing.Size(225, 20)
		Me.txtIncrement.TabIndex = 1
		Me.txtIncrement.Text = "1"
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
		'fraDevicetype
		'
		Me.fraDevicetype.Controls.Add(Me.cmbDevicetype)
		Me.fraDevicetype.Controls.Add(Me.lblDevicetype)
		Me.fraDevicetype.Location = New System.Drawing.Point(12, 193)
		Me.fraDevicetype.Name = "fraDevicetype"
		Me.fraDevicetype.Size = New System.Drawing.Size(501, 80)
		Me.fraDevicetype.TabIndex = 1
		Me.fraDevicetype.TabStop = False
		Me.fraDevicetype.Text = "Device type Settings"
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
		Me.grpRelayType.Location = New System.Drawing.Point(12, 279)
		Me.grpRelayType.Name = "grpRelayType"
		Me.grpRelayType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.grpRelayType.Size = New System.Drawing.Size(501, 97)
		Me.grpRelayType.TabIndex = 12
		Me.grpRelayType.TabStop = False
		Me.grpRelayType.Text = "Relay Type"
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
		'frmWirelessIDDevicetypeEZ300
		'
		Me.AcceptButton = Me.btnOk
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.btnCancel
		Me.ClientSize = New System.Drawing.Size(523, 412)
		Me.Controls.Add(Me.grpRelayType)
		Me.Controls.Add(Me.fraDevicetype)
		Me.Controls.Add(Me.fraWirelessPointID)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.btnOk)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmWirelessIDDevicetypeEZ300"
		Me.Text = "frmWirelessIDDevicetypeEZ300"
		Me.fraWirelessPointID.ResumeLayout(False)
		Me.fraWirelessPointID.PerformLayout()
		Me.fraDevicetype.ResumeLayout(False)
		Me.grpRelayType.ResumeLayout(False)
		Me.grpMappedOutput.ResumeLayout(False)
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class
