Partial Class frmZoneFuncs7400
#Region "Windows Form Designer generated code "
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmZoneFuncs7400))
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ToolTip1.Active = True
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me.cmbTroubleOn = New System.Windows.Forms.ComboBox
		Me.cmbOption = New System.Windows.Forms.ComboBox
		Me.cmbType = New System.Windows.Forms.ComboBox
		Me.lblTroubleOn = New System.Windows.Forms.Label
		Me.lblOption = New System.Windows.Forms.Label
		Me.lblType = New System.Windows.Forms.Label
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = "Edit Zone Function"
		Me.ClientSize = New System.Drawing.Size(563, 150)
		Me.Location = New System.Drawing.Point(434, 437)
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
		Me.Name = "frmZoneFuncs7400"
		Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.CancelButton = Me.cmdCancel
		Me.cmdCancel.Text = "&Cancel"
		Me.cmdCancel.Size = New System.Drawing.Size(80, 27)
		Me.cmdCancel.Location = New System.Drawing.Point(340, 110)
		Me.cmdCancel.TabIndex = 4
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.CausesValidation = True
		Me.cmdCancel.Enabled = True
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.TabStop = True
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdOK.Text = "&OK"
		Me.AcceptButton = Me.cmdOK
		Me.cmdOK.Size = New System.Drawing.Size(80, 27)
		Me.cmdOK.Location = New System.Drawing.Point(254, 110)
		Me.cmdOK.TabIndex = 3
		Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.CausesValidation = True
		Me.cmdOK.Enabled = True
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.TabStop = True
		Me.cmdOK.Name = "cmdOK"
		Me.cmbTroubleOn.Size = New System.Drawing.Size(361, 21)
		Me.cmbTroubleOn.Location = New System.Drawing.Point(168, 77)
		Me.cmbTroubleOn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbTroubleOn.TabIndex = 2
		Me.cmbTroubleOn.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbTroubleOn.BackColor = System.Drawing.SystemColors.Window
		Me.cmbTroubleOn.CausesValidation = True
		Me.cmbTroubleOn.Enabled = True
		Me.cmbTroubleOn.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTroubleOn.IntegralHeight = True
		Me.cmbTroubleOn.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbTroubleOn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbTroubleOn.Sorted = False
		Me.cmbTroubleOn.TabStop = True
		Me.cmbTroubleOn.Visible = True
		Me.cmbTroubleOn.Name = "cmbTroubleOn"
		Me.cmbOption.Size = New System.Drawing.Size(361, 21)
		Me.cmbOption.Location = New System.Drawing.Point(168, 44)
		Me.cmbOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbOption.TabIndex = 1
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
		Me.cmbType.Size = New System.Drawing.Size(361, 21)
		Me.cmbType.Location = New System.Drawing.Point(167, 10)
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
		Me.lblTroubleOn.Text = "Trouble O&n:"
		Me.lblTroubleOn.Size = New System.Drawing.Size(134, 21)
		Me.lblTroubleOn.Location = New System.Drawing.Point(20, 80)
		Me.lblTroubleOn.TabIndex = 7
		Me.lblTroubleOn.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTroubleOn.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblTroubleOn.BackColor = System.Drawing.SystemColors.Control
		Me.lblTroubleOn.Enabled = True
		Me.lblTroubleOn.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTroubleOn.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTroubleOn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTroubleOn.UseMnemonic = True
		Me.lblTroubleOn.Visible = True
		Me.lblTroubleOn.AutoSize = False
		Me.lblTroubleOn.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblTroubleOn.Name = "lblTroubleOn"
		Me.lblOption.Text = "Output Res&ponse:"
		Me.lblOption.Size = New System.Drawing.Size(134, 21)
		Me.lblOption.Location = New System.Drawing.Point(20, 47)
		Me.lblOption.TabIndex = 6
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
		Me.lblType.Text = "&Type:"
		Me.lblType.Size = New System.Drawing.Size(134, 21)
		Me.lblType.Location = New System.Drawing.Point(20, 14)
		Me.lblType.TabIndex = 5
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
		Me.Controls.Add(cmbTroubleOn)
		Me.Controls.Add(cmbOption)
		Me.Controls.Add(cmbType)
		Me.Controls.Add(lblTroubleOn)
		Me.Controls.Add(lblOption)
		Me.Controls.Add(lblType)
	End Sub
#End Region
End Class
