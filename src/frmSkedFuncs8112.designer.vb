Partial Class frmSkedFuncs8112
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
	Public WithEvents cmbSkedCode As System.Windows.Forms.ComboBox
	Public WithEvents fraCode As System.Windows.Forms.GroupBox
	Public WithEvents txtHour As System.Windows.Forms.TextBox
	Public WithEvents txtMinute As System.Windows.Forms.TextBox
	Public WithEvents lblTimeColon As System.Windows.Forms.Label
	Public WithEvents lblIndicator As System.Windows.Forms.Label
	Public WithEvents frmTime As System.Windows.Forms.Panel
	Public WithEvents udTime As AxComCtl2.AxUpDown
	Public WithEvents lblHourMinDef As System.Windows.Forms.Label
	Public WithEvents fraTime As System.Windows.Forms.GroupBox
	Public WithEvents chkTimeEdit As System.Windows.Forms.CheckBox
	Public WithEvents cmbMonth As System.Windows.Forms.ComboBox
	Public WithEvents cmbDay As System.Windows.Forms.ComboBox
	Public WithEvents lblMonthDayDef As System.Windows.Forms.Label
	Public WithEvents lblMonth As System.Windows.Forms.Label
	Public WithEvents lblDay As System.Windows.Forms.Label
	Public WithEvents fraDate As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents optDisabled As System.Windows.Forms.RadioButton
	Public WithEvents optDOW As System.Windows.Forms.RadioButton
	Public WithEvents optDate As System.Windows.Forms.RadioButton
	Public WithEvents fraType As System.Windows.Forms.GroupBox
	Public WithEvents _chkDOW_6 As System.Windows.Forms.CheckBox
	Public WithEvents _chkDOW_5 As System.Windows.Forms.CheckBox
	Public WithEvents _chkDOW_4 As System.Windows.Forms.CheckBox
	Public WithEvents _chkDOW_3 As System.Windows.Forms.CheckBox
	Public WithEvents _chkDOW_2 As System.Windows.Forms.CheckBox
	Public WithEvents _chkDOW_1 As System.Windows.Forms.CheckBox
	Public WithEvents _chkDOW_0 As System.Windows.Forms.CheckBox
	Public WithEvents fraDOW As System.Windows.Forms.GroupBox
	Public WithEvents chkDOW As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSkedFuncs8112))
Me.components = New System.ComponentModel.Container
Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
Me.ToolTip1.Active = True
Me.fraCode = New System.Windows.Forms.GroupBox
Me.cmbSkedCode = New System.Windows.Forms.ComboBox
Me.fraTime = New System.Windows.Forms.GroupBox
Me.frmTime = New System.Windows.Forms.Panel
Me.txtHour = New System.Windows.Forms.TextBox
Me.txtMinute = New System.Windows.Forms.TextBox
Me.lblTimeColon = New System.Windows.Forms.Label
Me.lblIndicator = New System.Windows.Forms.Label
Me.udTime = New AxComCtl2.AxUpDown
Me.lblHourMinDef = New System.Windows.Forms.Label
Me.chkTimeEdit = New System.Windows.Forms.CheckBox
Me.fraDate = New System.Windows.Forms.GroupBox
Me.cmbMonth = New System.Windows.Forms.ComboBox
Me.cmbDay = New System.Windows.Forms.ComboBox
Me.lblMonthDayDef = New System.Windows.Forms.Label
Me.lblMonth = New System.Windows.Forms.Label
Me.lblDay = New System.Windows.Forms.Label
Me.cmdCancel = New System.Windows.Forms.Button
Me.cmdOK = New System.Windows.Forms.Button
Me.fraType = New System.Windows.Forms.GroupBox
Me.optDisabled = New System.Windows.Forms.RadioButton
Me.optDOW = New System.Windows.Forms.RadioButton
Me.optDate = New System.Windows.Forms.RadioButton
Me.fraDOW = New System.Windows.Forms.GroupBox
Me._chkDOW_6 = New System.Windows.Forms.CheckBox
Me._chkDOW_5 = New System.Windows.Forms.CheckBox
Me._chkDOW_4 = New System.Windows.Forms.CheckBox
Me._chkDOW_3 = New System.Windows.Forms.CheckBox
Me._chkDOW_2 = New System.Windows.Forms.CheckBox
Me._chkDOW_1 = New System.Windows.Forms.CheckBox
Me._chkDOW_0 = New System.Windows.Forms.CheckBox
Me.chkDOW = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
CType(Me.udTime, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.chkDOW, System.ComponentModel.ISupportInitialize).BeginInit()
Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.Text = "Set Sked "
Me.ClientSize = New System.Drawing.Size(458, 320)
Me.Location = New System.Drawing.Point(135, 143)
Me.ControlBox = False
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
Me.BackColor = System.Drawing.SystemColors.Control
Me.Enabled = True
Me.KeyPreview = False
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ShowInTaskbar = True
Me.HelpButton = False
Me.WindowState = System.Windows.Forms.FormWindowState.Normal
Me.Name = "frmSkedFuncs8112"
Me.fraCode.Text = "Set &Function Code"
Me.fraCode.Size = New System.Drawing.Size(274, 167)
Me.fraCode.Location = New System.Drawing.Point(170, 107)
Me.fraCode.TabIndex = 29
Me.fraCode.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.fraCode.BackColor = System.Drawing.SystemColors.Control
Me.fraCode.Enabled = True
Me.fraCode.ForeColor = System.Drawing.SystemColors.ControlText
Me.fraCode.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.fraCode.Visible = True
Me.fraCode.Name = "fraCode"
Me.cmbSkedCode.Size = New System.Drawing.Size(242, 129)
Me.cmbSkedCode.Location = New System.Drawing.Point(16, 24)
Me.cmbSkedCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
Me.cmbSkedCode.TabIndex = 30
Me.cmbSkedCode.Text = "cmbSkedCode"
Me.cmbSkedCode.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmbSkedCode.BackColor = System.Drawing.SystemColors.Window
Me.cmbSkedCode.CausesValidation = True
Me.cmbSkedCode.Enabled = True
Me.cmbSkedCode.ForeColor = System.Drawing.SystemColors.WindowText
Me.cmbSkedCode.IntegralHeight = True
Me.cmbSkedCode.Cursor = System.Windows.Forms.Cursors.Default
Me.cmbSkedCode.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmbSkedCode.Sorted = False
Me.cmbSkedCode.TabStop = True
Me.cmbSkedCode.Visible = True
Me.cmbSkedCode.Name = "cmbSkedCode"
Me.fraTime.Text = "Set &Time"
Me.fraTime.Size = New System.Drawing.Size(274, 53)
Me.fraTime.Location = New System.Drawing.Point(170, 16)
Me.fraTime.TabIndex = 6
Me.fraTime.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.fraTime.BackColor = System.Drawing.SystemColors.Control
Me.fraTime.Enabled = True
Me.fraTime.ForeColor = System.Drawing.SystemColors.ControlText
Me.fraTime.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.fraTime.Visible = True
Me.fraTime.Name = "fraTime"
Me.frmTime.BackColor = System.Drawing.SystemColors.ActiveCaptionText
Me.frmTime.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.frmTime.Text = "Frame1"
Me.frmTime.Size = New System.Drawing.Size(96, 24)
Me.frmTime.Location = New System.Drawing.Point(16, 17)
Me.frmTime.TabIndex = 7
Me.frmTime.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.frmTime.Enabled = True
Me.frmTime.ForeColor = System.Drawing.SystemColors.ControlText
Me.frmTime.Cursor = System.Windows.Forms.Cursors.Default
Me.frmTime.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.frmTime.Visible = True
Me.frmTime.Name = "frmTime"
Me.txtHour.AutoSize = False
Me.txtHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
Me.txtHour.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtHour.Size = New System.Drawing.Size(27, 24)
Me.txtHour.Location = New System.Drawing.Point(6, 2)
Me.txtHour.MaxLength = 2
Me.txtHour.TabIndex = 8
Me.txtHour.Text = "00"
Me.txtHour.AcceptsReturn = True
Me.txtHour.BackColor = System.Drawing.SystemColors.Window
Me.txtHour.CausesValidation = True
Me.txtHour.Enabled = True
Me.txtHour.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtHour.HideSelection = True
Me.txtHour.ReadOnly = False
Me.txtHour.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtHour.MultiLine = False
Me.txtHour.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtHour.ScrollBars = System.Windows.Forms.ScrollBars.None
Me.txtHour.TabStop = True
Me.txtHour.Visible = True
Me.txtHour.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.txtHour.Name = "txtHour"
Me.txtMinute.AutoSize = False
Me.txtMinute.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtMinute.Size = New System.Drawing.Size(27, 19)
Me.txtMinute.Location = New System.Drawing.Point(44, 2)
Me.txtMinute.MaxLength = 2
Me.txtMinute.TabIndex = 10
Me.txtMinute.Text = "00"
Me.txtMinute.AcceptsReturn = True
Me.txtMinute.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
Me.txtMinute.BackColor = System.Drawing.SystemColors.Window
Me.txtMinute.CausesValidation = True
Me.txtMinute.Enabled = True
Me.txtMinute.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtMinute.HideSelection = True
Me.txtMinute.ReadOnly = False
Me.txtMinute.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtMinute.MultiLine = False
Me.txtMinute.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtMinute.ScrollBars = System.Windows.Forms.ScrollBars.None
Me.txtMinute.TabStop = True
Me.txtMinute.Visible = True
Me.txtMinute.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.txtMinute.Name = "txtMinute"
Me.lblTimeColon.BackColor = System.Drawing.SystemColors.ActiveCaptionText
Me.lblTimeColon.Text = ":"
Me.lblTimeColon.Enabled = False
Me.lblTimeColon.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblTimeColon.Size = New System.Drawing.Size(7, 32)
Me.lblTimeColon.Location = New System.Drawing.Point(35, -2)
Me.lblTimeColon.TabIndex = 9
Me.lblTimeColon.TextAlign = System.Drawing.ContentAlignment.TopLeft
Me.lblTimeColon.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblTimeColon.Cursor = System.Windows.Forms.Cursors.Default
Me.lblTimeColon.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblTimeColon.UseMnemonic = True
Me.lblTimeColon.Visible = True
Me.lblTimeColon.AutoSize = False
Me.lblTimeColon.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.lblTimeColon.Name = "lblTimeColon"
Me.lblIndicator.BackColor = System.Drawing.SystemColors.HighlightText
Me.lblIndicator.Text = "24"
Me.lblIndicator.ForeColor = System.Drawing.Color.Red
Me.lblIndicator.Size = New System.Drawing.Size(18, 18)
Me.lblIndicator.Location = New System.Drawing.Point(75, 2)
Me.lblIndicator.TabIndex = 11
Me.lblIndicator.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblIndicator.TextAlign = System.Drawing.ContentAlignment.TopLeft
Me.lblIndicator.Enabled = True
Me.lblIndicator.Cursor = System.Windows.Forms.Cursors.Default
Me.lblIndicator.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblIndicator.UseMnemonic = True
Me.lblIndicator.Visible = True
Me.lblIndicator.AutoSize = False
Me.lblIndicator.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.lblIndicator.Name = "lblIndicator"
Me.udTime.OcxState = CType(resources.GetObject("udTime.OcxState"), System.Windows.Forms.AxHost.State)
Me.udTime.Size = New System.Drawing.Size(16, 26)
Me.udTime.Location = New System.Drawing.Point(112, 16)
Me.udTime.TabIndex = 12
Me.udTime.Name = "udTime"
Me.lblHourMinDef.Text = "** in Hour means every hour ** in Minute means every          minute"
Me.lblHourMinDef.Size = New System.Drawing.Size(134, 41)
Me.lblHourMinDef.Location = New System.Drawing.Point(135, 9)
Me.lblHourMinDef.TabIndex = 13
Me.lblHourMinDef.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblHourMinDef.TextAlign = System.Drawing.ContentAlignment.TopLeft
Me.lblHourMinDef.BackColor = System.Drawing.SystemColors.Control
Me.lblHourMinDef.Enabled = True
Me.lblHourMinDef.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblHourMinDef.Cursor = System.Windows.Forms.Cursors.Default
Me.lblHourMinDef.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblHourMinDef.UseMnemonic = True
Me.lblHourMinDef.Visible = True
Me.lblHourMinDef.AutoSize = False
Me.lblHourMinDef.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.lblHourMinDef.Name = "lblHourMinDef"
Me.chkTimeEdit.Text = "Time &Edit"
Me.chkTimeEdit.Size = New System.Drawing.Size(75, 16)
Me.chkTimeEdit.Location = New System.Drawing.Point(170, 80)
Me.chkTimeEdit.TabIndex = 14
Me.chkTimeEdit.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.chkTimeEdit.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.chkTimeEdit.BackColor = System.Drawing.SystemColors.Control
Me.chkTimeEdit.CausesValidation = True
Me.chkTimeEdit.Enabled = True
Me.chkTimeEdit.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkTimeEdit.Cursor = System.Windows.Forms.Cursors.Default
Me.chkTimeEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkTimeEdit.Appearance = System.Windows.Forms.Appearance.Normal
Me.chkTimeEdit.TabStop = True
Me.chkTimeEdit.CheckState = System.Windows.Forms.CheckState.Unchecked
Me.chkTimeEdit.Visible = True
Me.chkTimeEdit.Name = "chkTimeEdit"
Me.fraDate.Text = "Set Date"
Me.fraDate.Size = New System.Drawing.Size(134, 167)
Me.fraDate.Location = New System.Drawing.Point(16, 107)
Me.fraDate.TabIndex = 15
Me.fraDate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.fraDate.BackColor = System.Drawing.SystemColors.Control
Me.fraDate.Enabled = True
Me.fraDate.ForeColor = System.Drawing.SystemColors.ControlText
Me.fraDate.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.fraDate.Visible = True
Me.fraDate.Name = "fraDate"
Me.cmbMonth.Size = New System.Drawing.Size(104, 21)
Me.cmbMonth.Location = New System.Drawing.Point(16, 32)
Me.cmbMonth.Items.AddRange(New Object(){"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
Me.cmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbMonth.TabIndex = 17
Me.cmbMonth.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmbMonth.BackColor = System.Drawing.SystemColors.Window
Me.cmbMonth.CausesValidation = True
Me.cmbMonth.Enabled = True
Me.cmbMonth.ForeColor = System.Drawing.SystemColors.WindowText
Me.cmbMonth.IntegralHeight = True
Me.cmbMonth.Cursor = System.Windows.Forms.Cursors.Default
Me.cmbMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmbMonth.Sorted = False
Me.cmbMonth.TabStop = True
Me.cmbMonth.Visible = True
Me.cmbMonth.Name = "cmbMonth"
Me.cmbDay.Size = New System.Drawing.Size(57, 21)
Me.cmbDay.Location = New System.Drawing.Point(16, 70)
Me.cmbDay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbDay.TabIndex = 19
Me.cmbDay.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmbDay.BackColor = System.Drawing.SystemColors.Window
Me.cmbDay.CausesValidation = True
Me.cmbDay.Enabled = True
Me.cmbDay.ForeColor = System.Drawing.SystemColors.WindowText
Me.cmbDay.IntegralHeight = True
Me.cmbDay.Cursor = System.Windows.Forms.Cursors.Default
Me.cmbDay.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmbDay.Sorted = False
Me.cmbDay.TabStop = True
Me.cmbDay.Visible = True
Me.cmbDay.Name = "cmbDay"
Me.lblMonthDayDef.Text = "** in Month means every      month                        ** in Day means every          day"
Me.lblMonthDayDef.Size = New System.Drawing.Size(120, 54)
Me.lblMonthDayDef.Location = New System.Drawing.Point(7, 102)
Me.lblMonthDayDef.TabIndex = 20
Me.lblMonthDayDef.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblMonthDayDef.TextAlign = System.Drawing.ContentAlignment.TopLeft
Me.lblMonthDayDef.BackColor = System.Drawing.SystemColors.Control
Me.lblMonthDayDef.Enabled = True
Me.lblMonthDayDef.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblMonthDayDef.Cursor = System.Windows.Forms.Cursors.Default
Me.lblMonthDayDef.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblMonthDayDef.UseMnemonic = True
Me.lblMonthDayDef.Visible = True
Me.lblMonthDayDef.AutoSize = False
Me.lblMonthDayDef.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.lblMonthDayDef.Name = "lblMonthDayDef"
Me.lblMonth.Text = "&Month"
Me.lblMonth.Size = New System.Drawing.Size(81, 15)
Me.lblMonth.Location = New System.Drawing.Point(16, 17)
Me.lblMonth.TabIndex = 16
Me.lblMonth.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.TopLeft
Me.lblMonth.BackColor = System.Drawing.SystemColors.Control
Me.lblMonth.Enabled = True
Me.lblMonth.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblMonth.Cursor = System.Windows.Forms.Cursors.Default
Me.lblMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblMonth.UseMnemonic = True
Me.lblMonth.Visible = True
Me.lblMonth.AutoSize = False
Me.lblMonth.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.lblMonth.Name = "lblMonth"
Me.lblDay.Text = "&Day"
Me.lblDay.Size = New System.Drawing.Size(59, 17)
Me.lblDay.Location = New System.Drawing.Point(16, 55)
Me.lblDay.TabIndex = 18
Me.lblDay.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblDay.TextAlign = System.Drawing.ContentAlignment.TopLeft
Me.lblDay.BackColor = System.Drawing.SystemColors.Control
Me.lblDay.Enabled = True
Me.lblDay.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblDay.Cursor = System.Windows.Forms.Cursors.Default
Me.lblDay.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblDay.UseMnemonic = True
Me.lblDay.Visible = True
Me.lblDay.AutoSize = False
Me.lblDay.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.lblDay.Name = "lblDay"
Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
Me.CancelButton = Me.cmdCancel
Me.cmdCancel.Text = "&Cancel"
Me.cmdCancel.Size = New System.Drawing.Size(74, 27)
Me.cmdCancel.Location = New System.Drawing.Point(370, 285)
Me.cmdCancel.TabIndex = 1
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
Me.cmdOK.Size = New System.Drawing.Size(74, 27)
Me.cmdOK.Location = New System.Drawing.Point(285, 285)
Me.cmdOK.TabIndex = 0
Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
Me.cmdOK.CausesValidation = True
Me.cmdOK.Enabled = True
Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdOK.TabStop = True
Me.cmdOK.Name = "cmdOK"
Me.fraType.Text = "Sked Type"
Me.fraType.Size = New System.Drawing.Size(134, 84)
Me.fraType.Location = New System.Drawing.Point(16, 16)
Me.fraType.TabIndex = 2
Me.fraType.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.fraType.BackColor = System.Drawing.SystemColors.Control
Me.fraType.Enabled = True
Me.fraType.ForeColor = System.Drawing.SystemColors.ControlText
Me.fraType.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.fraType.Visible = True
Me.fraType.Name = "fraType"
Me.optDisabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.optDisabled.Text = "Disa&bled"
Me.optDisabled.Size = New System.Drawing.Size(100, 16)
Me.optDisabled.Location = New System.Drawing.Point(16, 60)
Me.optDisabled.TabIndex = 5
Me.optDisabled.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.optDisabled.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.optDisabled.BackColor = System.Drawing.SystemColors.Control
Me.optDisabled.CausesValidation = True
Me.optDisabled.Enabled = True
Me.optDisabled.ForeColor = System.Drawing.SystemColors.ControlText
Me.optDisabled.Cursor = System.Windows.Forms.Cursors.Default
Me.optDisabled.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optDisabled.Appearance = System.Windows.Forms.Appearance.Normal
Me.optDisabled.TabStop = True
Me.optDisabled.Checked = False
Me.optDisabled.Visible = True
Me.optDisabled.Name = "optDisabled"
Me.optDOW.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.optDOW.Text = "Da&y Of Week"
Me.optDOW.Size = New System.Drawing.Size(100, 16)
Me.optDOW.Location = New System.Drawing.Point(16, 40)
Me.optDOW.TabIndex = 4
Me.optDOW.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.optDOW.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.optDOW.BackColor = System.Drawing.SystemColors.Control
Me.optDOW.CausesValidation = True
Me.optDOW.Enabled = True
Me.optDOW.ForeColor = System.Drawing.SystemColors.ControlText
Me.optDOW.Cursor = System.Windows.Forms.Cursors.Default
Me.optDOW.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optDOW.Appearance = System.Windows.Forms.Appearance.Normal
Me.optDOW.TabStop = True
Me.optDOW.Checked = False
Me.optDOW.Visible = True
Me.optDOW.Name = "optDOW"
Me.optDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.optDate.Text = "D&ate"
Me.optDate.Size = New System.Drawing.Size(100, 16)
Me.optDate.Location = New System.Drawing.Point(16, 20)
Me.optDate.TabIndex = 3
Me.optDate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.optDate.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
Me.optDate.BackColor = System.Drawing.SystemColors.Control
Me.optDate.CausesValidation = True
Me.optDate.Enabled = True
Me.optDate.ForeColor = System.Drawing.SystemColors.ControlText
Me.optDate.Cursor = System.Windows.Forms.Cursors.Default
Me.optDate.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optDate.Appearance = System.Windows.Forms.Appearance.Normal
Me.optDate.TabStop = True
Me.optDate.Checked = False
Me.optDate.Visible = True
Me.optDate.Name = "optDate"
Me.fraDOW.Text = "Select Day Of Week"
Me.fraDOW.Size = New System.Drawing.Size(134, 167)
Me.fraDOW.Location = New System.Drawing.Point(16, 107)
Me.fraDOW.TabIndex = 21
Me.fraDOW.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.fraDOW.BackColor = System.Drawing.SystemColors.Control
Me.fraDOW.Enabled = True
Me.fraDOW.ForeColor = System.Drawing.SystemColors.ControlText
Me.fraDOW.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.fraDOW.Visible = True
Me.fraDOW.Name = "fraDOW"
Me._chkDOW_6.Text = "Satu&rday"
Me._chkDOW_6.Size = New System.Drawing.Size(68, 16)
Me._chkDOW_6.Location = New System.Drawing.Point(16, 140)
Me._chkDOW_6.TabIndex = 28
Me._chkDOW_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me._chkDOW_6.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
Me._chkDOW_6.BackColor = System.Drawing.SystemColors.Control
Me._chkDOW_6.CausesValidation = True
Me._chkDOW_6.Enabled = True
Me._chkDOW_6.ForeColor = System.Drawing.SystemColors.ControlText
Me._chkDOW_6.Cursor = System.Windows.Forms.Cursors.Default
Me._chkDOW_6.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._chkDOW_6.Appearance = System.Windows.Forms.Appearance.Normal
Me._chkDOW_6.TabStop = True
Me._chkDOW_6.CheckState = System.Windows.Forms.CheckState.Unchecked
Me._chkDOW_6.Visible = True
Me._chkDOW_6.Name = "_chkDOW_6"
Me._chkDOW_5.Text = "Fr&iday"
Me._chkDOW_5.Size = New System.Drawing.Size(60, 16)
Me._chkDOW_5.Location = New System.Drawing.Point(16, 120)
Me._chkDOW_5.TabIndex = 27
Me._chkDOW_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me._chkDOW_5.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
Me._chkDOW_5.BackColor = System.Drawing.SystemColors.Control
Me._chkDOW_5.CausesValidation = True
Me._chkDOW_5.Enabled = True
Me._chkDOW_5.ForeColor = System.Drawing.SystemColors.ControlText
Me._chkDOW_5.Cursor = System.Windows.Forms.Cursors.Default
Me._chkDOW_5.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._chkDOW_5.Appearance = System.Windows.Forms.Appearance.Normal
Me._chkDOW_5.TabStop = True
Me._chkDOW_5.CheckState = System.Windows.Forms.CheckState.Unchecked
Me._chkDOW_5.Visible = True
Me._chkDOW_5.Name = "_chkDOW_5"
Me._chkDOW_4.Text = "T&hursday"
Me._chkDOW_4.Size = New System.Drawing.Size(76, 16)
Me._chkDOW_4.Location = New System.Drawing.Point(16, 100)
Me._chkDOW_4.TabIndex = 26
Me._chkDOW_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me._chkDOW_4.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
Me._chkDOW_4.BackColor = System.Drawing.SystemColors.Control
Me._chkDOW_4.CausesValidation = True
Me._chkDOW_4.Enabled = True
Me._chkDOW_4.ForeColor = System.Drawing.SystemColors.ControlText
Me._chkDOW_4.Cursor = System.Windows.Forms.Cursors.Default
Me._chkDOW_4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._chkDOW_4.Appearance = System.Windows.Forms.Appearance.Normal
Me._chkDOW_4.TabStop = True
Me._chkDOW_4.CheckState = System.Windows.Forms.CheckState.Unchecked
Me._chkDOW_4.Visible = True
Me._chkDOW_4.Name = "_chkDOW_4"
Me._chkDOW_3.Text = "&Wednesday"
Me._chkDOW_3.Size = New System.Drawing.Size(84, 16)
Me._chkDOW_3.Location = New System.Drawing.Point(16, 80)
Me._chkDOW_3.TabIndex = 25
Me._chkDOW_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me._chkDOW_3.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
Me._chkDOW_3.BackColor = System.Drawing.SystemColors.Control
Me._chkDOW_3.CausesValidation = True
Me._chkDOW_3.Enabled = True
Me._chkDOW_3.ForeColor = System.Drawing.SystemColors.ControlText
Me._chkDOW_3.Cursor = System.Windows.Forms.Cursors.Default
Me._chkDOW_3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._chkDOW_3.Appearance = System.Windows.Forms.Appearance.Normal
Me._chkDOW_3.TabStop = True
Me._chkDOW_3.CheckState = System.Windows.Forms.CheckState.Unchecked
Me._chkDOW_3.Visible = True
Me._chkDOW_3.Name = "_chkDOW_3"
Me._chkDOW_2.Text = "Tue&sday"
Me._chkDOW_2.Size = New System.Drawing.Size(68, 16)
Me._chkDOW_2.Location = New System.Drawing.Point(16, 60)
Me._chkDOW_2.TabIndex = 24
Me._chkDOW_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me._chkDOW_2.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
Me._chkDOW_2.BackColor = System.Drawing.SystemColors.Control
Me._chkDOW_2.CausesValidation = True
Me._chkDOW_2.Enabled = True
Me._chkDOW_2.ForeColor = System.Drawing.SystemColors.ControlText
Me._chkDOW_2.Cursor = System.Windows.Forms.Cursors.Default
Me._chkDOW_2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._chkDOW_2.Appearance = System.Windows.Forms.Appearance.Normal
Me._chkDOW_2.TabStop = True
Me._chkDOW_2.CheckState = System.Windows.Forms.CheckState.Unchecked
Me._chkDOW_2.Visible = True
Me._chkDOW_2.Name = "_chkDOW_2"
Me._chkDOW_1.Text = "Mo&nday"
Me._chkDOW_1.Size = New System.Drawing.Size(68, 16)
Me._chkDOW_1.Location = New System.Drawing.Point(16, 40)
Me._chkDOW_1.TabIndex = 23
Me._chkDOW_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me._chkDOW_1.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
Me._chkDOW_1.BackColor = System.Drawing.SystemColors.Control
Me._chkDOW_1.CausesValidation = True
Me._chkDOW_1.Enabled = True
Me._chkDOW_1.ForeColor = System.Drawing.SystemColors.ControlText
Me._chkDOW_1.Cursor = System.Windows.Forms.Cursors.Default
Me._chkDOW_1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._chkDOW_1.Appearance = System.Windows.Forms.Appearance.Normal
Me._chkDOW_1.TabStop = True
Me._chkDOW_1.CheckState = System.Windows.Forms.CheckState.Unchecked
Me._chkDOW_1.Visible = True
Me._chkDOW_1.Name = "_chkDOW_1"
Me._chkDOW_0.Text = "S&unday"
Me._chkDOW_0.Size = New System.Drawing.Size(60, 16)
Me._chkDOW_0.Location = New System.Drawing.Point(16, 20)
Me._chkDOW_0.TabIndex = 22
Me._chkDOW_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me._chkDOW_0.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
Me._chkDOW_0.BackColor = System.Drawing.SystemColors.Control
Me._chkDOW_0.CausesValidation = True
Me._chkDOW_0.Enabled = True
Me._chkDOW_0.ForeColor = System.Drawing.SystemColors.ControlText
Me._chkDOW_0.Cursor = System.Windows.Forms.Cursors.Default
Me._chkDOW_0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._chkDOW_0.Appearance = System.Windows.Forms.Appearance.Normal
Me._chkDOW_0.TabStop = True
Me._chkDOW_0.CheckState = System.Windows.Forms.CheckState.Unchecked
Me._chkDOW_0.Visible = True
Me._chkDOW_0.Name = "_chkDOW_0"
Me.Controls.Add(fraCode)
Me.Controls.Add(fraTime)
Me.Controls.Add(chkTimeEdit)
Me.Controls.Add(fraDate)
Me.Controls.Add(cmdCancel)
Me.Controls.Add(cmdOK)
Me.Controls.Add(fraType)
Me.Controls.Add(fraDOW)
Me.fraCode.Controls.Add(cmbSkedCode)
Me.fraTime.Controls.Add(frmTime)
Me.fraTime.Controls.Add(udTime)
Me.fraTime.Controls.Add(lblHourMinDef)
Me.frmTime.Controls.Add(txtHour)
Me.frmTime.Controls.Add(txtMinute)
Me.frmTime.Controls.Add(lblTimeColon)
Me.frmTime.Controls.Add(lblIndicator)
Me.fraDate.Controls.Add(cmbMonth)
Me.fraDate.Controls.Add(cmbDay)
Me.fraDate.Controls.Add(lblMonthDayDef)
Me.fraDate.Controls.Add(lblMonth)
Me.fraDate.Controls.Add(lblDay)
Me.fraType.Controls.Add(optDisabled)
Me.fraType.Controls.Add(optDOW)
Me.fraType.Controls.Add(optDate)
Me.fraDOW.Controls.Add(_chkDOW_6)
Me.fraDOW.Controls.Add(_chkDOW_5)
Me.fraDOW.Controls.Add(_chkDOW_4)
Me.fraDOW.Controls.Add(_chkDOW_3)
Me.fraDOW.Controls.Add(_chkDOW_2)
Me.fraDOW.Controls.Add(_chkDOW_1)
Me.fraDOW.Controls.Add(_chkDOW_0)
Me.chkDOW.SetIndex(_chkDOW_6, CType(6, Short))
Me.chkDOW.SetIndex(_chkDOW_5, CType(5, Short))
Me.chkDOW.SetIndex(_chkDOW_4, CType(4, Short))
Me.chkDOW.SetIndex(_chkDOW_3, CType(3, Short))
Me.chkDOW.SetIndex(_chkDOW_2, CType(2, Short))
Me.chkDOW.SetIndex(_chkDOW_1, CType(1, Short))
Me.chkDOW.SetIndex(_chkDOW_0, CType(0, Short))
CType(Me.chkDOW, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.udTime, System.ComponentModel.ISupportInitialize).EndInit()
End Sub
#End Region 
End Class
