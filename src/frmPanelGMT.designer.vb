Partial Class frmPanelGMT
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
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
	Public WithEvents chkPanelDayLightSaving As System.Windows.Forms.CheckBox
	Public WithEvents txthrsfromGMT As System.Windows.Forms.TextBox
	Public WithEvents txtminfromGMT As System.Windows.Forms.TextBox
	Public WithEvents chkPanelTime As System.Windows.Forms.CheckBox
	Public WithEvents udHrsfromGMT As AxComCtl2.AxUpDown
	Public WithEvents udMinfromGMT As AxComCtl2.AxUpDown
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents _lblSec_2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents lblSec As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPanelGMT))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ToolTip1.Active = True
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.chkPanelDayLightSaving = New System.Windows.Forms.CheckBox
		Me.txthrsfromGMT = New System.Windows.Forms.TextBox
		Me.txtminfromGMT = New System.Windows.Forms.TextBox
		Me.chkPanelTime = New System.Windows.Forms.CheckBox
		Me.udHrsfromGMT = New AxComCtl2.AxUpDown
		Me.udMinfromGMT = New AxComCtl2.AxUpDown
		Me.Label5 = New System.Windows.Forms.Label
		Me._lblSec_2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me.lblSec = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		CType(Me.udHrsfromGMT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.udMinfromGMT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblSec, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = "Panel Time"
		Me.ClientSize = New System.Drawing.Size(335, 180)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ControlBox = True
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmPanelGMT"
		Me.Frame1.Text = "Hours From GMT(UTC)"
		Me.Frame1.Size = New System.Drawing.Size(323, 136)
		Me.Frame1.Location = New System.Drawing.Point(0, 0)
		Me.Frame1.TabIndex = 2
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Enabled = True
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Visible = True
		Me.Frame1.Name = "Frame1"
		Me.chkPanelDayLightSaving.Text = "Daylight Savings"
		Me.chkPanelDayLightSaving.Size = New System.Drawing.Size(195, 21)
		Me.chkPanelDayLightSaving.Location = New System.Drawing.Point(40, 96)
		Me.chkPanelDayLightSaving.TabIndex = 11
		Me.chkPanelDayLightSaving.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkPanelDayLightSaving.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.chkPanelDayLightSaving.BackColor = System.Drawing.SystemColors.Control
		Me.chkPanelDayLightSaving.CausesValidation = True
		Me.chkPanelDayLightSaving.Enabled = True
		Me.chkPanelDayLightSaving.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPanelDayLightSaving.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkPanelDayLightSaving.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkPanelDayLightSaving.Appearance = System.Windows.Forms.Appearance.Normal
		Me.chkPanelDayLightSaving.TabStop = True
		Me.chkPanelDayLightSaving.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me.chkPanelDayLightSaving.Visible = True
		Me.chkPanelDayLightSaving.Name = "chkPanelDayLightSaving"
		Me.txthrsfromGMT.AutoSize = False
		Me.txthrsfromGMT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.txthrsfromGMT.Size = New System.Drawing.Size(33, 19)
		Me.txthrsfromGMT.Location = New System.Drawing.Point(208, 16)
		Me.txthrsfromGMT.MaxLength = 2
		Me.txthrsfromGMT.TabIndex = 5
		Me.txthrsfromGMT.Text = "0"
		Me.txthrsfromGMT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txthrsfromGMT.AcceptsReturn = True
		Me.txthrsfromGMT.BackColor = System.Drawing.SystemColors.Window
		Me.txthrsfromGMT.CausesValidation = True
		Me.txthrsfromGMT.Enabled = True
		Me.txthrsfromGMT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txthrsfromGMT.HideSelection = True
		Me.txthrsfromGMT.ReadOnly = False
		Me.txthrsfromGMT.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txthrsfromGMT.MultiLine = False
		Me.txthrsfromGMT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txthrsfromGMT.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txthrsfromGMT.TabStop = True
		Me.txthrsfromGMT.Visible = True
		Me.txthrsfromGMT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txthrsfromGMT.Name = "txthrsfromGMT"
		Me.txtminfromGMT.AutoSize = False
		Me.txtminfromGMT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.txtminfromGMT.Size = New System.Drawing.Size(33, 19)
		Me.txtminfromGMT.Location = New System.Drawing.Point(208, 40)
		Me.txtminfromGMT.MaxLength = 3
		Me.txtminfromGMT.TabIndex = 4
		Me.txtminfromGMT.Text = "0"
		Me.txtminfromGMT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtminfromGMT.AcceptsReturn = True
		Me.txtminfromGMT.BackColor = System.Drawing.SystemColors.Window
		Me.txtminfromGMT.CausesValidation = True
		Me.txtminfromGMT.Enabled = True
		Me.txtminfromGMT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtminfromGMT.HideSelection = True
		Me.txtminfromGMT.ReadOnly = False
		Me.txtminfromGMT.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtminfromGMT.MultiLine = False
		Me.txtminfromGMT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtminfromGMT.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtminfromGMT.TabStop = True
		Me.txtminfromGMT.Visible = True
		Me.txtminfromGMT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtminfromGMT.Name = "txtminfromGMT"
		Me.chkPanelTime.Text = "Panel Time behind GMT(UTC)"
		Me.chkPanelTime.Size = New System.Drawing.Size(195, 21)
		Me.chkPanelTime.Location = New System.Drawing.Point(40, 72)
		Me.chkPanelTime.TabIndex = 3
		Me.chkPanelTime.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkPanelTime.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.chkPanelTime.BackColor = System.Drawing.SystemColors.Control
		Me.chkPanelTime.CausesValidation = True
		Me.chkPanelTime.Enabled = True
		Me.chkPanelTime.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPanelTime.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkPanelTime.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkPanelTime.Appearance = System.Windows.Forms.Appearance.Normal
		Me.chkPanelTime.TabStop = True
		Me.chkPanelTime.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me.chkPanelTime.Visible = True
		Me.chkPanelTime.Name = "chkPanelTime"
		Me.udHrsfromGMT.OcxState = CType(resources.GetObject("udHrsfromGMT.OcxState"), System.Windows.Forms.AxHost.State)
		Me.udHrsfromGMT.Size = New System.Drawing.Size(16, 19)
		Me.udHrsfromGMT.Location = New System.Drawing.Point(240, 16)
		Me.udHrsfromGMT.TabIndex = 6
		Me.udHrsfromGMT.Name = "udHrsfromGMT"
		Me.udHrsfromGMT.Max = 12
		Me.udHrsfromGMT.BuddyControl = Me.txthrsfromGMT
		Me.udMinfromGMT.OcxState = CType(resources.GetObject("udMinfromGMT.OcxState"), System.Windows.Forms.AxHost.State)
		Me.udMinfromGMT.Size = New System.Drawing.Size(16, 19)
		Me.udMinfromGMT.Location = New System.Drawing.Point(240, 40)
		Me.udMinfromGMT.TabIndex = 7
		Me.udMinfromGMT.Name = "udMinfromGMT"
		Me.udMinfromGMT.Max = 59
		Me.udMinfromGMT.BuddyControl = Me.txtminfromGMT
		Me.Label5.Text = "Panel Time differs from GMT by:"
		Me.Label5.Size = New System.Drawing.Size(159, 19)
		Me.Label5.Location = New System.Drawing.Point(40, 24)
		Me.Label5.TabIndex = 10
		Me.Label5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Enabled = True
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.UseMnemonic = True
		Me.Label5.Visible = True
		Me.Label5.AutoSize = False
		Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label5.Name = "Label5"
		Me._lblSec_2.Text = "Min"
		Me._lblSec_2.Size = New System.Drawing.Size(17, 13)
		Me._lblSec_2.Location = New System.Drawing.Point(256, 48)
		Me._lblSec_2.TabIndex = 9
		Me._lblSec_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblSec_2.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me._lblSec_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblSec_2.Enabled = True
		Me._lblSec_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblSec_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSec_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSec_2.UseMnemonic = True
		Me._lblSec_2.Visible = True
		Me._lblSec_2.AutoSize = False
		Me._lblSec_2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lblSec_2.Name = "_lblSec_2"
		Me.Label1.Text = "Hrs"
		Me.Label1.Size = New System.Drawing.Size(17, 13)
		Me.Label1.Location = New System.Drawing.Point(256, 22)
		Me.Label1.TabIndex = 8
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Enabled = True
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.UseMnemonic = True
		Me.Label1.Visible = True
		Me.Label1.AutoSize = False
		Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label1.Name = "Label1"
		Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdCancel.Text = "&Cancel"
		Me.cmdCancel.Size = New System.Drawing.Size(80, 27)
		Me.cmdCancel.Location = New System.Drawing.Point(240, 144)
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
		Me.cmdOK.Size = New System.Drawing.Size(80, 27)
		Me.cmdOK.Location = New System.Drawing.Point(144, 144)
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
		Me.Controls.Add(Frame1)
		Me.Controls.Add(cmdCancel)
		Me.Controls.Add(cmdOK)
		Me.Frame1.Controls.Add(chkPanelDayLightSaving)
		Me.Frame1.Controls.Add(txthrsfromGMT)
		Me.Frame1.Controls.Add(txtminfromGMT)
		Me.Frame1.Controls.Add(chkPanelTime)
		Me.Frame1.Controls.Add(udHrsfromGMT)
		Me.Frame1.Controls.Add(udMinfromGMT)
		Me.Frame1.Controls.Add(Label5)
		Me.Frame1.Controls.Add(_lblSec_2)
		Me.Frame1.Controls.Add(Label1)
		Me.lblSec.SetIndex(_lblSec_2, CType(2, Short))
		CType(Me.lblSec, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.udMinfromGMT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.udHrsfromGMT, System.ComponentModel.ISupportInitialize).EndInit()
	End Sub
#End Region 
End Class
