Option Strict Off
Option Explicit On
Partial Class frmOctalRelays7400
#Region "Windows Form Designer generated code "
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(Disposing As Boolean)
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
    Public WithEvents cmbOption As System.Windows.Forms.ComboBox
	Public WithEvents chkDisabled As System.Windows.Forms.CheckBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents txtFollowZone As System.Windows.Forms.TextBox
    Public WithEvents udFunction As AxComCtl2.AxUpDown
    Public WithEvents txtFunction As System.Windows.Forms.TextBox
    Public WithEvents cmbFunction As System.Windows.Forms.ComboBox
	Public WithEvents cmbType As System.Windows.Forms.ComboBox
	Public WithEvents lblOption As System.Windows.Forms.Label
	Public WithEvents lblFunction As System.Windows.Forms.Label
	Public WithEvents lblType As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
#Disable Warning BC42025 ' Access of shared member, constant member, enum member or nested type through an instance
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOctalRelays7400))
#Enable Warning BC42025 ' Access of shared member, constant member, enum member or nested type through an instance
        Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip1.Active = True
		Me.cmbOption = New System.Windows.Forms.ComboBox
		Me.chkDisabled = New System.Windows.Forms.CheckBox
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me.txtFollowZone = New System.Windows.Forms.TextBox
		Me.udFunction = New AxComCtl2.AxUpDown
		Me.txtFunction = New System.Windows.Forms.TextBox
		Me.cmbFunction = New System.Windows.Forms.ComboBox
		Me.cmbType = New System.Windows.Forms.ComboBox
		Me.lblOption = New System.Windows.Forms.Label
		Me.lblFunction = New System.Windows.Forms.Label
		Me.lblType = New System.Windows.Forms.Label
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
		cmbOption.Size = New System.Drawing.Size(281, 21)
		cmbOption.Location = New System.Drawing.Point(168, 72)
		cmbOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		cmbOption.TabIndex = 3
		cmbOption.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmbOption.BackColor = System.Drawing.SystemColors.Window
		cmbOption.CausesValidation = True
		cmbOption.Enabled = True
		cmbOption.ForeColor = System.Drawing.SystemColors.WindowText
		cmbOption.IntegralHeight = True
		cmbOption.Cursor = System.Windows.Forms.Cursors.Default
		cmbOption.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmbOption.Sorted = False
		cmbOption.TabStop = True
		cmbOption.Visible = True
		cmbOption.Name = "cmbOption"
		chkDisabled.Text = "&Disabled"
		chkDisabled.Size = New System.Drawing.Size(90, 21)
		chkDisabled.Location = New System.Drawing.Point(167, 100)
		chkDisabled.TabIndex = 9
		chkDisabled.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		chkDisabled.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		chkDisabled.BackColor = System.Drawing.SystemColors.Control
		chkDisabled.CausesValidation = True
		chkDisabled.Enabled = True
		chkDisabled.ForeColor = System.Drawing.SystemColors.ControlText
		chkDisabled.Cursor = System.Windows.Forms.Cursors.Default
		chkDisabled.RightToLeft = System.Windows.Forms.RightToLeft.No
		chkDisabled.Appearance = System.Windows.Forms.Appearance.Normal
		chkDisabled.TabStop = True
		chkDisabled.CheckState = System.Windows.Forms.CheckState.Unchecked
		chkDisabled.Visible = True
		chkDisabled.Name = "chkDisabled"
		cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.CancelButton = cmdCancel
		cmdCancel.Text = "&Cancel"
		cmdCancel.Size = New System.Drawing.Size(80, 27)
		cmdCancel.Location = New System.Drawing.Point(352, 110)
		cmdCancel.TabIndex = 11
		cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmdCancel.BackColor = System.Drawing.SystemColors.Control
		cmdCancel.CausesValidation = True
		cmdCancel.Enabled = True
		cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdCancel.TabStop = True
		cmdCancel.Name = "cmdCancel"
		cmdOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		cmdOK.Text = "&OK"
		Me.AcceptButton = cmdOK
		cmdOK.Size = New System.Drawing.Size(80, 27)
		cmdOK.Location = New System.Drawing.Point(264, 112)
		cmdOK.TabIndex = 10
		cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmdOK.BackColor = System.Drawing.SystemColors.Control
		cmdOK.CausesValidation = True
		cmdOK.Enabled = True
		cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdOK.TabStop = True
		cmdOK.Name = "cmdOK"
		txtFollowZone.AutoSize = False
		txtFollowZone.Size = New System.Drawing.Size(40, 21)
		txtFollowZone.Location = New System.Drawing.Point(167, 40)
		txtFollowZone.MaxLength = 3
		txtFollowZone.TabIndex = 5
		txtFollowZone.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		txtFollowZone.AcceptsReturn = True
		txtFollowZone.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		txtFollowZone.BackColor = System.Drawing.SystemColors.Window
		txtFollowZone.CausesValidation = True
		txtFollowZone.Enabled = True
		txtFollowZone.ForeColor = System.Drawing.SystemColors.WindowText
		txtFollowZone.HideSelection = True
		txtFollowZone.ReadOnly = False
		txtFollowZone.Cursor = System.Windows.Forms.Cursors.IBeam
		txtFollowZone.MultiLine = False
		txtFollowZone.RightToLeft = System.Windows.Forms.RightToLeft.No
		txtFollowZone.ScrollBars = System.Windows.Forms.ScrollBars.None
		txtFollowZone.TabStop = True
		txtFollowZone.Visible = True
		txtFollowZone.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		txtFollowZone.Name = "txtFollowZone"
		udFunction.OcxState = CType(resources.GetObject("udFunction.OcxState"), System.Windows.Forms.AxHost.State)
		udFunction.Size = New System.Drawing.Size(16, 21)
		udFunction.Location = New System.Drawing.Point(212, 40)
		udFunction.TabIndex = 7
		udFunction.Name = "udFunction"
		udFunction.Min = 1
		udFunction.Max = 255
		udFunction.BuddyControl = txtFunction
		txtFunction.AutoSize = False
		txtFunction.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		txtFunction.Size = New System.Drawing.Size(45, 21)
		txtFunction.Location = New System.Drawing.Point(168, 40)
		txtFunction.ReadOnly = True
		txtFunction.TabIndex = 6
		txtFunction.Text = "1"
		txtFunction.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		txtFunction.AcceptsReturn = True
		txtFunction.BackColor = System.Drawing.SystemColors.Window
		txtFunction.CausesValidation = True
		txtFunction.Enabled = True
		txtFunction.ForeColor = System.Drawing.SystemColors.WindowText
		txtFunction.HideSelection = True
		txtFunction.MaxLength = 0
		txtFunction.Cursor = System.Windows.Forms.Cursors.IBeam
		txtFunction.MultiLine = False
		txtFunction.RightToLeft = System.Windows.Forms.RightToLeft.No
		txtFunction.ScrollBars = System.Windows.Forms.ScrollBars.None
		txtFunction.TabStop = True
		txtFunction.Visible = True
		txtFunction.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		txtFunction.Name = "txtFunction"
		cmbFunction.Size = New System.Drawing.Size(281, 21)
		cmbFunction.Location = New System.Drawing.Point(167, 40)
		cmbFunction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		cmbFunction.TabIndex = 8
		cmbFunction.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmbFunction.BackColor = System.Drawing.SystemColors.Window
		cmbFunction.CausesValidation = True
		cmbFunction.Enabled = True
		cmbFunction.ForeColor = System.Drawing.SystemColors.WindowText
		cmbFunction.IntegralHeight = True
		cmbFunction.Cursor = System.Windows.Forms.Cursors.Default
		cmbFunction.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmbFunction.Sorted = False
		cmbFunction.TabStop = True
		cmbFunction.Visible = True
		cmbFunction.Name = "cmbFunction"
		cmbType.Size = New System.Drawing.Size(281, 21)
		cmbType.Location = New System.Drawing.Point(167, 10)
		cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		cmbType.TabIndex = 1
		cmbType.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmbType.BackColor = System.Drawing.SystemColors.Window
		cmbType.CausesValidation = True
		cmbType.Enabled = True
		cmbType.ForeColor = System.Drawing.SystemColors.WindowText
		cmbType.IntegralHeight = True
		cmbType.Cursor = System.Windows.Forms.Cursors.Default
		cmbType.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmbType.Sorted = False
		cmbType.TabStop = True
		cmbType.Visible = True
		cmbType.Name = "cmbType"
		lblOption.Text = "O&ptions:"
		lblOption.Size = New System.Drawing.Size(133, 45)
		lblOption.Location = New System.Drawing.Point(20, 80)
		lblOption.TabIndex = 2
		lblOption.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblOption.TextAlign = System.Drawing.ContentAlignment.TopLeft
		lblOption.BackColor = System.Drawing.SystemColors.Control
		lblOption.Enabled = True
		lblOption.ForeColor = System.Drawing.SystemColors.ControlText
		lblOption.Cursor = System.Windows.Forms.Cursors.Default
		lblOption.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblOption.UseMnemonic = True
		lblOption.Visible = True
		lblOption.AutoSize = False
		lblOption.BorderStyle = System.Windows.Forms.BorderStyle.None
		lblOption.Name = "lblOption"
		lblFunction.Text = "&Output Follows:"
		lblFunction.Size = New System.Drawing.Size(133, 21)
		lblFunction.Location = New System.Drawing.Point(20, 48)
		lblFunction.TabIndex = 4
		lblFunction.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblFunction.TextAlign = System.Drawing.ContentAlignment.TopLeft
		lblFunction.BackColor = System.Drawing.SystemColors.Control
		lblFunction.Enabled = True
		lblFunction.ForeColor = System.Drawing.SystemColors.ControlText
		lblFunction.Cursor = System.Windows.Forms.Cursors.Default
		lblFunction.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblFunction.UseMnemonic = True
		lblFunction.Visible = True
		lblFunction.AutoSize = False
		lblFunction.BorderStyle = System.Windows.Forms.BorderStyle.None
		lblFunction.Name = "lblFunction"
		lblType.Text = "&Type:"
		lblType.Size = New System.Drawing.Size(134, 21)
		lblType.Location = New System.Drawing.Point(20, 14)
		lblType.TabIndex = 0
		lblType.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblType.TextAlign = System.Drawing.ContentAlignment.TopLeft
		lblType.BackColor = System.Drawing.SystemColors.Control
		lblType.Enabled = True
		lblType.ForeColor = System.Drawing.SystemColors.ControlText
		lblType.Cursor = System.Windows.Forms.Cursors.Default
		lblType.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblType.UseMnemonic = True
		lblType.Visible = True
		lblType.AutoSize = False
		lblType.BorderStyle = System.Windows.Forms.BorderStyle.None
		lblType.Name = "lblType"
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
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#End Region
End Class
