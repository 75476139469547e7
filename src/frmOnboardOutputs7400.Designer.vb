Option Strict Off
Option Explicit On
Partial Class frmOnboardOutputs7400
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
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents _optOption_2 As System.Windows.Forms.RadioButton
	Public WithEvents _optOption_4 As System.Windows.Forms.RadioButton
	Public WithEvents _optOption_3 As System.Windows.Forms.RadioButton
	Public WithEvents _optOption_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optOption_0 As System.Windows.Forms.RadioButton
	Public WithEvents fraOptions As System.Windows.Forms.GroupBox
	Public WithEvents cmbType As System.Windows.Forms.ComboBox
	Public WithEvents lblOutputFollows As System.Windows.Forms.Label
	Public WithEvents optOption As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOnboardOutputs7400))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ToolTip1.Active = True
		Me.cmdOK = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.fraOptions = New System.Windows.Forms.GroupBox
		Me._optOption_2 = New System.Windows.Forms.RadioButton
		Me._optOption_4 = New System.Windows.Forms.RadioButton
		Me._optOption_3 = New System.Windows.Forms.RadioButton
		Me._optOption_1 = New System.Windows.Forms.RadioButton
		Me._optOption_0 = New System.Windows.Forms.RadioButton
		Me.cmbType = New System.Windows.Forms.ComboBox
		Me.lblOutputFollows = New System.Windows.Forms.Label
		Me.optOption = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(components)
		CType(Me.optOption, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = "Onboard Outputs"
		Me.ClientSize = New System.Drawing.Size(398, 225)
		Me.Location = New System.Drawing.Point(407, 271)
		Me.ControlBox = False
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmOnboardOutputs7400"
		Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdOK.Text = "&OK"
		Me.AcceptButton = Me.cmdOK
		Me.cmdOK.Size = New System.Drawing.Size(80, 27)
		Me.cmdOK.Location = New System.Drawing.Point(312, 114)
		Me.cmdOK.TabIndex = 8
		Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.CausesValidation = True
		Me.cmdOK.Enabled = True
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.TabStop = True
		Me.cmdOK.Name = "cmdOK"
		Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.CancelButton = Me.cmdCancel
		Me.cmdCancel.Text = "&Cancel"
		Me.cmdCancel.Size = New System.Drawing.Size(80, 27)
		Me.cmdCancel.Location = New System.Drawing.Point(312, 147)
		Me.cmdCancel.TabIndex = 7
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.CausesValidation = True
		Me.cmdCancel.Enabled = True
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.TabStop = True
		Me.cmdCancel.Name = "cmdCancel"
		Me.fraOptions.Text = "Options"
		Me.fraOptions.Size = New System.Drawing.Size(294, 147)
		Me.fraOptions.Location = New System.Drawing.Point(10, 47)
		Me.fraOptions.TabIndex = 2
		Me.fraOptions.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraOptions.BackColor = System.Drawing.SystemColors.Control
		Me.fraOptions.Enabled = True
		Me.fraOptions.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraOptions.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraOptions.Visible = True
		Me.fraOptions.Name = "fraOptions"
		Me._optOption_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._optOption_2.Text = "Option 3"
		Me._optOption_2.Size = New System.Drawing.Size(200, 20)
		Me._optOption_2.Location = New System.Drawing.Point(20, 62)
		Me._optOption_2.TabIndex = 9
		Me._optOption_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optOption_2.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._optOption_2.BackColor = System.Drawing.SystemColors.Control
		Me._optOption_2.CausesValidation = True
		Me._optOption_2.Enabled = True
		Me._optOption_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optOption_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optOption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optOption_2.Appearance = System.Windows.Forms.Appearance.Normal
		Me._optOption_2.TabStop = True
		Me._optOption_2.Checked = False
		Me._optOption_2.Visible = True
		Me._optOption_2.Name = "_optOption_2"
		Me._optOption_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._optOption_4.Text = "Option 5"
		Me._optOption_4.Size = New System.Drawing.Size(264, 20)
		Me._optOption_4.Location = New System.Drawing.Point(20, 107)
		Me._optOption_4.TabIndex = 6
		Me._optOption_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optOption_4.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._optOption_4.BackColor = System.Drawing.SystemColors.Control
		Me._optOption_4.CausesValidation = True
		Me._optOption_4.Enabled = True
		Me._optOption_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optOption_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._optOption_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optOption_4.Appearance = System.Windows.Forms.Appearance.Normal
		Me._optOption_4.TabStop = True
		Me._optOption_4.Checked = False
		Me._optOption_4.Visible = True
		Me._optOption_4.Name = "_optOption_4"
		Me._optOption_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._optOption_3.Text = "Option 4"
		Me._optOption_3.Size = New System.Drawing.Size(256, 20)
		Me._optOption_3.Location = New System.Drawing.Point(20, 86)
		Me._optOption_3.TabIndex = 5
		Me._optOption_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optOption_3.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._optOption_3.BackColor = System.Drawing.SystemColors.Control
		Me._optOption_3.CausesValidation = True
		Me._optOption_3.Enabled = True
		Me._optOption_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optOption_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._optOption_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optOption_3.Appearance = System.Windows.Forms.Appearance.Normal
		Me._optOption_3.TabStop = True
		Me._optOption_3.Checked = False
		Me._optOption_3.Visible = True
		Me._optOption_3.Name = "_optOption_3"
		Me._optOption_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._optOption_1.Text = "Option 2"
		Me._optOption_1.Size = New System.Drawing.Size(200, 20)
		Me._optOption_1.Location = New System.Drawing.Point(20, 42)
		Me._optOption_1.TabIndex = 4
		Me._optOption_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optOption_1.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._optOption_1.BackColor = System.Drawing.SystemColors.Control
		Me._optOption_1.CausesValidation = True
		Me._optOption_1.Enabled = True
		Me._optOption_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optOption_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optOption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optOption_1.Appearance = System.Windows.Forms.Appearance.Normal
		Me._optOption_1.TabStop = True
		Me._optOption_1.Checked = False
		Me._optOption_1.Visible = True
		Me._optOption_1.Name = "_optOption_1"
		Me._optOption_0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._optOption_0.Text = "Disabled"
		Me._optOption_0.Size = New System.Drawing.Size(200, 20)
		Me._optOption_0.Location = New System.Drawing.Point(20, 20)
		Me._optOption_0.TabIndex = 3
		Me._optOption_0.Checked = True
		Me._optOption_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optOption_0.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._optOption_0.BackColor = System.Drawing.SystemColors.Control
		Me._optOption_0.CausesValidation = True
		Me._optOption_0.Enabled = True
		Me._optOption_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optOption_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optOption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optOption_0.Appearance = System.Windows.Forms.Appearance.Normal
		Me._optOption_0.TabStop = True
		Me._optOption_0.Visible = True
		Me._optOption_0.Name = "_optOption_0"
		Me.cmbType.Size = New System.Drawing.Size(267, 21)
		Me.cmbType.Location = New System.Drawing.Point(112, 10)
		Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbType.TabIndex = 0
		Me.cmbType.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbType.BackColor = System.Drawing.SystemColors.Window
		Me.cmbType.CausesValidation = True
		Me.cmbType.Enabled = True
		Me.cmbType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbType.IntegralHeight = True
		Me.cmbType.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbType.Sorted = False
		Me.cmbType.TabStop = True
		Me.cmbType.Visible = True
		Me.cmbType.Name = "cmbType"
		Me.lblOutputFollows.Text = "Output &Follows:"
		Me.lblOutputFollows.Size = New System.Drawing.Size(95, 21)
		Me.lblOutputFollows.Location = New System.Drawing.Point(10, 13)
		Me.lblOutputFollows.TabIndex = 1
		Me.lblOutputFollows.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOutputFollows.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblOutputFollows.BackColor = System.Drawing.SystemColors.Control
		Me.lblOutputFollows.Enabled = True
		Me.lblOutputFollows.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOutputFollows.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOutputFollows.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOutputFollows.UseMnemonic = True
		Me.lblOutputFollows.Visible = True
		Me.lblOutputFollows.AutoSize = False
		Me.lblOutputFollows.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblOutputFollows.Name = "lblOutputFollows"
		Me.Controls.Add(cmdOK)
		Me.Controls.Add(cmdCancel)
		Me.Controls.Add(fraOptions)
		Me.Controls.Add(cmbType)
		Me.Controls.Add(lblOutputFollows)
		Me.fraOptions.Controls.Add(_optOption_2)
		Me.fraOptions.Controls.Add(_optOption_4)
		Me.fraOptions.Controls.Add(_optOption_3)
		Me.fraOptions.Controls.Add(_optOption_1)
		Me.fraOptions.Controls.Add(_optOption_0)
		Me.optOption.SetIndex(_optOption_2, CType(2, Short))
		Me.optOption.SetIndex(_optOption_4, CType(4, Short))
		Me.optOption.SetIndex(_optOption_3, CType(3, Short))
		Me.optOption.SetIndex(_optOption_1, CType(1, Short))
		Me.optOption.SetIndex(_optOption_0, CType(0, Short))
		CType(Me.optOption, System.ComponentModel.ISupportInitialize).EndInit()
	End Sub
#End Region 
End Class
