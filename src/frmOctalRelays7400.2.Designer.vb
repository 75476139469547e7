Partial Friend Class frmOctalRelays7400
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
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOctalRelays7400))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ToolTip1.Active = True
        Me.cmbOption = New System.Windows.Forms.ComboBox()
        Me.chkDisabled = New System.Windows.Forms.CheckBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.txtFollowZone = New System.Windows.Forms.TextBox()
        Me.udFunction = New AxComCtl2.AxUpDown()
        Me.txtFunction = New System.Windows.Forms.TextBox()
        Me.cmbFunction = New System.Windows.Forms.ComboBox()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.lblOption = New System.Windows.Forms.Label()
        Me.lblFunction = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        CType(Me.udFunction, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Text = "Edit Octal Relay"
        Me.ClientSize = New System.Drawing.Size(464, 150)
        Me.Location = New System.Drawing.Point(214, 253)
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
        Me.Name = "frmOctalRelays7400"
        Me.cmbOption.Size = New System.Drawing.Size(281, 21)
        Me.cmbOption.Location = New System.Drawing.Point(168, 72)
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
        Me.chkDisabled.Text = "&Disabled"
        Me.chkDisabled.Size = New System.Drawing.Size(90, 21)
        Me.chkDisabled.Location = New System.Drawing.Point(167, 100)
        Me.chkDisabled.TabIndex = 9
        Me.chkDisabled.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDisabled.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkDisabled.BackColor = System.Drawing.SystemColors.Control
        Me.chkDisabled.CausesValidation = True
        Me.chkDisabled.Enabled = True
        Me.chkDisabled.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisabled.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDisabled.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDisabled.Appearance = System.Windows.Forms.Appearance.Normal
        Me.chkDisabled.TabStop = True
        Me.chkDisabled.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.chkDisabled.Visible = True
        Me.chkDisabled.Name = "chkDisabled"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CancelButton = cmdCancel
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 27)
        Me.cmdCancel.Location = New System.Drawing.Point(352, 110)
        Me.cmdCancel.TabIndex = 11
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
        Me.AcceptButton = cmdOK
        Me.cmdOK.Size = New System.Drawing.Size(80, 27)
        Me.cmdOK.Location = New System.Drawing.Point(264, 112)
        Me.cmdOK.TabIndex = 10
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.CausesValidation = True
        Me.cmdOK.Enabled = True
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.TabStop = True
        Me.cmdOK.Name = "cmdOK"
        Me.txtFollowZone.AutoSize = False
        Me.txtFollowZone.Size = New System.Drawing.Size(40, 21)
        Me.txtFollowZone.Location = New System.Drawing.Point(167, 40)
        Me.txtFollowZone.MaxLength = 3
        Me.txtFollowZone.TabIndex = 5
        Me.txtFollowZone.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFollowZone.AcceptsReturn = True
        Me.txtFollowZone.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtFollowZone.BackColor = System.Drawing.SystemColors.Window
        Me.txtFollowZone.CausesValidation = True
        Me.txtFollowZone.Enabled = True
        Me.txtFollowZone.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFollowZone.HideSelection = True
        Me.txtFollowZone.ReadOnly = False
        Me.txtFollowZone.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFollowZone.MultiLine = False
        Me.txtFollowZone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFollowZone.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtFollowZone.TabStop = True
        Me.txtFollowZone.Visible = True
        Me.txtFollowZone.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtFollowZone.Name = "txtFollowZone"
        Me.udFunction.OcxState = CType(resources.GetObject("udFunction.OcxState"), System.Windows.Forms.AxHost.State)
        Me.udFunction.Size = New System.Drawing.Size(16, 21)
        Me.udFunction.Location = New System.Drawing.Point(212, 40)
        Me.udFunction.TabIndex = 7
        Me.udFunction.Name = "udFunction"
        Me.txtFunction.AutoSize = False
        Me.txtFunction.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtFunction.Size = New System.Drawing.Size(45, 21)
        Me.txtFunction.Location = New System.Drawing.Point(168, 40)
        Me.txtFunction.ReadOnly = True
        Me.txtFunction.TabIndex = 6
        Me.txtFunction.Text = "1"
        Me.txtFunction.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFunction.AcceptsReturn = True
        Me.txtFunction.BackColor = System.Drawing.SystemColors.Window
        Me.txtFunction.CausesValidation = True
        Me.txtFunction.Enabled = True
        Me.txtFunction.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFunction.HideSelection = True
        Me.txtFunction.MaxLength = 0
        Me.txtFunction.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFunction.MultiLine = False
        Me.txtFunction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFunction.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtFunction.TabStop = True
        Me.txtFunction.Visible = True
        Me.txtFunction.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtFunction.Name = "txtFunction"
        Me.cmbFunction.Size = New System.Drawing.Size(281, 21)
        Me.cmbFunction.Location = New System.Drawing.Point(167, 40)
        Me.cmbFunction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFunction.TabIndex = 8
        Me.cmbFunction.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFunction.BackColor = System.Drawing.SystemColors.Window
        Me.cmbFunction.CausesValidation = True
        Me.cmbFunction.Enabled = True
        Me.cmbFunction.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFunction.IntegralHeight = True
        Me.cmbFunction.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbFunction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFunction.Sorted = False
        Me.cmbFunction.TabStop = True
        Me.cmbFunction.Visible = True
        Me.cmbFunction.Name = "cmbFunction"
        Me.cmbType.Size = New System.Drawing.Size(281, 21)
        Me.cmbType.Location = New System.Drawing.Point(167, 10)
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.TabIndex = 1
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
        Me.lblOption.Text = "O&ptions:"
        Me.lblOption.Size = New System.Drawing.Size(133, 45)
        Me.lblOption.Location = New System.Drawing.Point(20, 80)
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
        Me.lblFunction.Text = "&Output Follows:"
        Me.lblFunction.Size = New System.Drawing.Size(133, 21)
        Me.lblFunction.Location = New System.Drawing.Point(20, 48)
        Me.lblFunction.TabIndex = 4
        Me.lblFunction.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFunction.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblFunction.BackColor = System.Drawing.SystemColors.Control
        Me.lblFunction.Enabled = True
        Me.lblFunction.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFunction.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFunction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFunction.UseMnemonic = True
        Me.lblFunction.Visible = True
        Me.lblFunction.AutoSize = False
        Me.lblFunction.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblFunction.Name = "lblFunction"
        Me.lblType.Text = "&Type:"
        Me.lblType.Size = New System.Drawing.Size(134, 21)
        Me.lblType.Location = New System.Drawing.Point(20, 14)
        Me.lblType.TabIndex = 0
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
        Me.Controls.Add(cmbOption)
        Me.Controls.Add(chkDisabled)
        Me.Controls.Add(cmdCancel)
        Me.Controls.Add(cmdOK)
        Me.Controls.Add(txtFollowZone)
        Me.Controls.Add(udFunction)
        Me.Controls.Add(txtFunction)
        Me.Controls.Add(cmbFunction)
        Me.Controls.Add(cmbType)
        Me.Controls.Add(lblOption)
        Me.Controls.Add(lblFunction)
        Me.Controls.Add(lblType)
        CType(Me.udFunction, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
#End Region
End Class
