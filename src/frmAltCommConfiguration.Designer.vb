Partial Class frmAltCommConfiguration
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
	Public WithEvents cmbAll As System.Windows.Forms.ComboBox
	Public WithEvents cmbAlarm As System.Windows.Forms.ComboBox
	Public WithEvents cmbOpensCloses As System.Windows.Forms.ComboBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmbMode As System.Windows.Forms.ComboBox
	Public WithEvents lblPrintAll As System.Windows.Forms.Label
	Public WithEvents lblOpensCloses As System.Windows.Forms.Label
	Public WithEvents lblAlarm As System.Windows.Forms.Label
	Public WithEvents lblMode As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAltCommConfiguration))
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ToolTip1.Active = True
        Me.cmbAll = New System.Windows.Forms.ComboBox
        Me.cmbAlarm = New System.Windows.Forms.ComboBox
        Me.cmbOpensCloses = New System.Windows.Forms.ComboBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmbMode = New System.Windows.Forms.ComboBox
        Me.lblPrintAll = New System.Windows.Forms.Label
        Me.lblOpensCloses = New System.Windows.Forms.Label
        Me.lblAlarm = New System.Windows.Forms.Label
        Me.lblMode = New System.Windows.Forms.Label
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Text = "AltCommConfiguration"
        Me.ClientSize = New System.Drawing.Size(439, 204)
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
        Me.Name = "frmAltCommConfiguration"
        Me.cmbAll.Size = New System.Drawing.Size(257, 21)
        Me.cmbAll.Location = New System.Drawing.Point(168, 120)
        Me.cmbAll.TabIndex = 9
        Me.cmbAll.Text = "cmbAll"
        Me.cmbAll.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAll.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAll.CausesValidation = True
        Me.cmbAll.Enabled = True
        Me.cmbAll.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbAll.IntegralHeight = True
        Me.cmbAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbAll.Sorted = False
        Me.cmbAll.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cmbAll.TabStop = True
        Me.cmbAll.Visible = True
        Me.cmbAll.Name = "cmbAll"
        Me.cmbAlarm.Size = New System.Drawing.Size(257, 21)
        Me.cmbAlarm.Location = New System.Drawing.Point(168, 40)
        Me.cmbAlarm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAlarm.TabIndex = 7
        Me.cmbAlarm.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAlarm.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAlarm.CausesValidation = True
        Me.cmbAlarm.Enabled = True
        Me.cmbAlarm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbAlarm.IntegralHeight = True
        Me.cmbAlarm.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbAlarm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbAlarm.Sorted = False
        Me.cmbAlarm.TabStop = True
        Me.cmbAlarm.Visible = True
        Me.cmbAlarm.Name = "cmbAlarm"
        Me.cmbOpensCloses.Size = New System.Drawing.Size(257, 21)
        Me.cmbOpensCloses.Location = New System.Drawing.Point(168, 80)
        Me.cmbOpensCloses.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOpensCloses.TabIndex = 3
        Me.cmbOpensCloses.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOpensCloses.BackColor = System.Drawing.SystemColors.Window
        Me.cmbOpensCloses.CausesValidation = True
        Me.cmbOpensCloses.Enabled = True
        Me.cmbOpensCloses.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbOpensCloses.IntegralHeight = True
        Me.cmbOpensCloses.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbOpensCloses.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbOpensCloses.Sorted = False
        Me.cmbOpensCloses.TabStop = True
        Me.cmbOpensCloses.Visible = True
        Me.cmbOpensCloses.Name = "cmbOpensCloses"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CancelButton = Me.cmdCancel
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 27)
        Me.cmdCancel.Location = New System.Drawing.Point(344, 160)
        Me.cmdCancel.TabIndex = 6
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
        Me.cmdOK.Location = New System.Drawing.Point(254, 160)
        Me.cmdOK.TabIndex = 5
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.CausesValidation = True
        Me.cmdOK.Enabled = True
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.TabStop = True
        Me.cmdOK.Name = "cmdOK"
        Me.cmbMode.Size = New System.Drawing.Size(257, 21)
        Me.cmbMode.Location = New System.Drawing.Point(167, 10)
        Me.cmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMode.TabIndex = 1
        Me.cmbMode.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMode.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMode.CausesValidation = True
        Me.cmbMode.Enabled = True
        Me.cmbMode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMode.IntegralHeight = True
        Me.cmbMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbMode.Sorted = False
        Me.cmbMode.TabStop = True
        Me.cmbMode.Visible = True
        Me.cmbMode.Name = "cmbMode"
        Me.lblPrintAll.Text = "Print All Other Events:"
        Me.lblPrintAll.Size = New System.Drawing.Size(133, 21)
        Me.lblPrintAll.Location = New System.Drawing.Point(24, 120)
        Me.lblPrintAll.TabIndex = 8
        Me.lblPrintAll.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrintAll.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPrintAll.BackColor = System.Drawing.SystemColors.Control
        Me.lblPrintAll.Enabled = True
        Me.lblPrintAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrintAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrintAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrintAll.UseMnemonic = True
        Me.lblPrintAll.Visible = True
        Me.lblPrintAll.AutoSize = False
        Me.lblPrintAll.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblPrintAll.Name = "lblPrintAll"
        Me.lblOpensCloses.Text = "Print Opens And Closes:"
        Me.lblOpensCloses.Size = New System.Drawing.Size(133, 21)
        Me.lblOpensCloses.Location = New System.Drawing.Point(20, 80)
        Me.lblOpensCloses.TabIndex = 2
        Me.lblOpensCloses.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOpensCloses.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblOpensCloses.BackColor = System.Drawing.SystemColors.Control
        Me.lblOpensCloses.Enabled = True
        Me.lblOpensCloses.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOpensCloses.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOpensCloses.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOpensCloses.UseMnemonic = True
        Me.lblOpensCloses.Visible = True
        Me.lblOpensCloses.AutoSize = False
        Me.lblOpensCloses.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblOpensCloses.Name = "lblOpensCloses"
        Me.lblAlarm.Text = "&Print Alarms And Trouble:"
        Me.lblAlarm.Size = New System.Drawing.Size(133, 21)
        Me.lblAlarm.Location = New System.Drawing.Point(20, 48)
        Me.lblAlarm.TabIndex = 4
        Me.lblAlarm.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlarm.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAlarm.BackColor = System.Drawing.SystemColors.Control
        Me.lblAlarm.Enabled = True
        Me.lblAlarm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAlarm.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAlarm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAlarm.UseMnemonic = True
        Me.lblAlarm.Visible = True
        Me.lblAlarm.AutoSize = False
        Me.lblAlarm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblAlarm.Name = "lblAlarm"
        Me.lblMode.Text = "&Mode:"
        Me.lblMode.Size = New System.Drawing.Size(134, 21)
        Me.lblMode.Location = New System.Drawing.Point(20, 14)
        Me.lblMode.TabIndex = 0
        Me.lblMode.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMode.BackColor = System.Drawing.SystemColors.Control
        Me.lblMode.Enabled = True
        Me.lblMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMode.UseMnemonic = True
        Me.lblMode.Visible = True
        Me.lblMode.AutoSize = False
        Me.lblMode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblMode.Name = "lblMode"
        Me.Controls.Add(cmbAll)
        Me.Controls.Add(cmbAlarm)
        Me.Controls.Add(cmbOpensCloses)
        Me.Controls.Add(cmdCancel)
        Me.Controls.Add(cmdOK)
        Me.Controls.Add(cmbMode)
        Me.Controls.Add(lblPrintAll)
        Me.Controls.Add(lblOpensCloses)
        Me.Controls.Add(lblAlarm)
        Me.Controls.Add(lblMode)
    End Sub
#End Region 
End Class
