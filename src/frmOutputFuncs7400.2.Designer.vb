<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmOutputFuncs7400
#Region "Windows Form Designer generated code "
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(Disposing)
	End Sub
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOutputFuncs7400))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        ToolTip1.Active = True
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.fraZones = New System.Windows.Forms.GroupBox
        Me.txtSecondZone = New System.Windows.Forms.TextBox
        Me.txtFirstZone = New System.Windows.Forms.TextBox
        Me.lblSecondZone = New System.Windows.Forms.Label
        Me.lblFirstZone = New System.Windows.Forms.Label
        Me.cmbOption = New System.Windows.Forms.ComboBox
        Me.cmbType = New System.Windows.Forms.ComboBox
        Me.lblOption = New System.Windows.Forms.Label
        Me.lblType = New System.Windows.Forms.Label
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Text = "Output Functions"
        Me.ClientSize = New System.Drawing.Size(571, 236)
        Me.Location = New System.Drawing.Point(167, 191)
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
        Me.Name = "frmOutputFuncs7400"
        cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CancelButton = Me.cmdCancel
        cmdCancel.Text = "&Cancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 27)
        Me.cmdCancel.Location = New System.Drawing.Point(347, 160)
        Me.cmdCancel.TabIndex = 10
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.CausesValidation = True
        Me.cmdCancel.Enabled = True
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.TabStop = True
        Me.cmdCancel.Name = "cmdCancel"
        cmdOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        cmdOK.Text = "&OK"
        Me.AcceptButton = Me.cmdOK
        Me.cmdOK.Size = New System.Drawing.Size(80, 27)
        Me.cmdOK.Location = New System.Drawing.Point(347, 127)
        Me.cmdOK.TabIndex = 9
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.CausesValidation = True
        Me.cmdOK.Enabled = True
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.TabStop = True
        Me.cmdOK.Name = "cmdOK"
        Me.fraZones.Text = "Octal Function Follows Zone"
        Me.fraZones.Size = New System.Drawing.Size(267, 108)
        Me.fraZones.Location = New System.Drawing.Point(20, 88)
        Me.fraZones.TabIndex = 4
        Me.fraZones.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraZones.BackColor = System.Drawing.SystemColors.Control
        Me.fraZones.Enabled = True
        Me.fraZones.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraZones.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraZones.Visible = True
        Me.fraZones.Name = "fraZones"
        Me.txtSecondZone.AutoSize = False
        Me.txtSecondZone.Size = New System.Drawing.Size(67, 21)
        Me.txtSecondZone.Location = New System.Drawing.Point(176, 56)
        Me.txtSecondZone.MaxLength = 3
        Me.txtSecondZone.TabIndex = 8
        Me.txtSecondZone.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSecondZone.AcceptsReturn = True
        Me.txtSecondZone.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtSecondZone.BackColor = System.Drawing.SystemColors.Window
        Me.txtSecondZone.CausesValidation = True
        Me.txtSecondZone.Enabled = True
        Me.txtSecondZone.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSecondZone.HideSelection = True
        Me.txtSecondZone.ReadOnly = False
        Me.txtSecondZone.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSecondZone.MultiLine = False
        Me.txtSecondZone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSecondZone.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtSecondZone.TabStop = True
        Me.txtSecondZone.Visible = True
        Me.txtSecondZone.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtSecondZone.Name = "txtSecondZone"
        Me.txtFirstZone.AutoSize = False
        Me.txtFirstZone.Size = New System.Drawing.Size(67, 21)
        Me.txtFirstZone.Location = New System.Drawing.Point(176, 24)
        Me.txtFirstZone.MaxLength = 3
        Me.txtFirstZone.TabIndex = 7
        Me.txtFirstZone.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstZone.AcceptsReturn = True
        Me.txtFirstZone.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtFirstZone.BackColor = System.Drawing.SystemColors.Window
        Me.txtFirstZone.CausesValidation = True
        Me.txtFirstZone.Enabled = True
        Me.txtFirstZone.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFirstZone.HideSelection = True
        Me.txtFirstZone.ReadOnly = False
        Me.txtFirstZone.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFirstZone.MultiLine = False
        Me.txtFirstZone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFirstZone.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtFirstZone.TabStop = True
        Me.txtFirstZone.Visible = True
        Me.txtFirstZone.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtFirstZone.Name = "txtFirstZone"
        Me.lblSecondZone.Text = "&Second Zone:"
        Me.lblSecondZone.Size = New System.Drawing.Size(137, 37)
        Me.lblSecondZone.Location = New System.Drawing.Point(27, 60)
        Me.lblSecondZone.TabIndex = 6
        Me.lblSecondZone.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSecondZone.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSecondZone.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecondZone.Enabled = True
        Me.lblSecondZone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSecondZone.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecondZone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecondZone.UseMnemonic = True
        Me.lblSecondZone.Visible = True
        Me.lblSecondZone.AutoSize = False
        Me.lblSecondZone.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblSecondZone.Name = "lblSecondZone"
        Me.lblFirstZone.Text = "First &Zone:"
        Me.lblFirstZone.Size = New System.Drawing.Size(137, 21)
        Me.lblFirstZone.Location = New System.Drawing.Point(27, 27)
        Me.lblFirstZone.TabIndex = 5
        Me.lblFirstZone.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirstZone.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblFirstZone.BackColor = System.Drawing.SystemColors.Control
        Me.lblFirstZone.Enabled = True
        Me.lblFirstZone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFirstZone.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFirstZone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFirstZone.UseMnemonic = True
        Me.lblFirstZone.Visible = True
        Me.lblFirstZone.AutoSize = False
        Me.lblFirstZone.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblFirstZone.Name = "lblFirstZone"
        Me.cmbOption.Size = New System.Drawing.Size(339, 21)
        Me.cmbOption.Location = New System.Drawing.Point(224, 48)
        Me.cmbOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOption.TabIndex = 3
        Me.cmbOption.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOption.BackColor = System.Drawing.SystemColors.Window
        Me.cmbOption.CausesValidation = True
        Me.cmbOption.Enabled = True
        Me.cmbOption.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbOption.IntegralHeight = True
        Me.cmbOption.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbOption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbOption.Sorted = False
        Me.cmbOption.TabStop = True
        Me.cmbOption.Visible = True
        Me.cmbOption.Name = "cmbOption"
        Me.cmbType.Size = New System.Drawing.Size(339, 21)
        Me.cmbType.Location = New System.Drawing.Point(224, 16)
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
        Me.lblOption.Text = "Follow Zone &Type:"
        Me.lblOption.Size = New System.Drawing.Size(197, 21)
        Me.lblOption.Location = New System.Drawing.Point(20, 53)
        Me.lblOption.TabIndex = 2
        Me.lblOption.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOption.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblOption.BackColor = System.Drawing.SystemColors.Control
        Me.lblOption.Enabled = True
        Me.lblOption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOption.UseMnemonic = True
        Me.lblOption.Visible = True
        Me.lblOption.AutoSize = False
        Me.lblOption.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblOption.Name = "lblOption"
        Me.lblType.Text = "Output &Function:"
        Me.lblType.Size = New System.Drawing.Size(189, 21)
        Me.lblType.Location = New System.Drawing.Point(20, 20)
        Me.lblType.TabIndex = 1
        Me.lblType.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblType.BackColor = System.Drawing.SystemColors.Control
        Me.lblType.Enabled = True
        Me.lblType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblType.UseMnemonic = True
        Me.lblType.Visible = True
        Me.lblType.AutoSize = False
        Me.lblType.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblType.Name = "lblType"
        Me.Controls.Add(cmdCancel)
        Me.Controls.Add(cmdOK)
        Me.Controls.Add(fraZones)
        Me.Controls.Add(cmbOption)
        Me.Controls.Add(cmbType)
        Me.Controls.Add(lblOption)
        Me.Controls.Add(lblType)
        Me.fraZones.Controls.Add(txtSecondZone)
        Me.fraZones.Controls.Add(txtFirstZone)
        Me.fraZones.Controls.Add(lblSecondZone)
        Me.fraZones.Controls.Add(lblFirstZone)
    End Sub
#End Region 
End Class
