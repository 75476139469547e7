<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTime
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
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
    Public WithEvents StatusBar1 As AxComctlLib.AxStatusBar
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents txtMinute As System.Windows.Forms.TextBox
	'UPGRADE_WARNING: Event txtMinute.LostFocus has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88AF11EC-8C43-4BDC-B5A2-C1AB55212EC6"'
    Public WithEvents txtHour As System.Windows.Forms.TextBox
	Public WithEvents lblIndicator As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.Panel
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTime))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.StatusBar1 = New AxComctlLib.AxStatusBar()
		Me.cmdCancel = New System.Windows.Forms.Button()
		Me.cmdOK = New System.Windows.Forms.Button()
		Me.Frame1 = New System.Windows.Forms.Panel()
		Me.txtMinute = New System.Windows.Forms.TextBox()
		Me.txtHour = New System.Windows.Forms.TextBox()
		Me.lblIndicator = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
		CType(Me.StatusBar1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame1.SuspendLayout()
		Me.SuspendLayout()
		'
		'StatusBar1
		'
		Me.StatusBar1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.StatusBar1.Location = New System.Drawing.Point(0, 64)
		Me.StatusBar1.Name = "StatusBar1"
		Me.StatusBar1.OcxState = CType(resources.GetObject("StatusBar1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.StatusBar1.Size = New System.Drawing.Size(214, 20)
		Me.StatusBar1.TabIndex = 6
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(133, 39)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(69, 20)
		Me.cmdCancel.TabIndex = 8
		Me.cmdCancel.Text = "&Cancel"
		'
		'cmdOK
		'
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(133, 10)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(69, 20)
		Me.cmdOK.TabIndex = 7
		Me.cmdOK.Text = "&OK"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
		Me.Frame1.Controls.Add(Me.txtMinute)
		Me.Frame1.Controls.Add(Me.txtHour)
		Me.Frame1.Controls.Add(Me.lblIndicator)
		Me.Frame1.Controls.Add(Me.Label1)
		Me.Frame1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(6, 11)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(96, 24)
		Me.Frame1.TabIndex = 0
		Me.Frame1.Text = "Frame1"
		'
		'txtMinute
		'
		Me.txtMinute.AcceptsReturn = True
		Me.txtMinute.AutoSize = False
		Me.txtMinute.BackColor = System.Drawing.SystemColors.Window
		Me.txtMinute.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.txtMinute.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtMinute.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMinute.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtMinute.Location = New System.Drawing.Point(44, 2)
		Me.txtMinute.MaxLength = 2
		Me.txtMinute.Name = "txtMinute"
		Me.txtMinute.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtMinute.Size = New System.Drawing.Size(27, 19)
		Me.txtMinute.TabIndex = 3
		Me.txtMinute.Text = "00"
		'
		'txtHour
		'
		Me.txtHour.AcceptsReturn = True
		Me.txtHour.AutoSize = False
		Me.txtHour.BackColor = System.Drawing.SystemColors.Window
		Me.txtHour.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.txtHour.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtHour.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtHour.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtHour.Location = New System.Drawing.Point(6, 2)
		Me.txtHour.MaxLength = 2
		Me.txtHour.Name = "txtHour"
		Me.txtHour.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtHour.Size = New System.Drawing.Size(27, 24)
		Me.txtHour.TabIndex = 1
		Me.txtHour.Text = "00"
		Me.txtHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'lblIndicator
		'
		Me.lblIndicator.BackColor = System.Drawing.SystemColors.HighlightText
		Me.lblIndicator.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIndicator.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblIndicator.ForeColor = System.Drawing.Color.Red
		Me.lblIndicator.Location = New System.Drawing.Point(75, 2)
		Me.lblIndicator.Name = "lblIndicator"
		Me.lblIndicator.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIndicator.Size = New System.Drawing.Size(18, 18)
		Me.lblIndicator.TabIndex = 4
		Me.lblIndicator.Text = "24"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Enabled = False
		Me.Label1.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(35, -2)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(7, 32)
		Me.Label1.TabIndex = 2
		Me.Label1.Text = ":"
		'
		'VScrollBar1
		'
		Me.VScrollBar1.LargeChange = 2
		Me.VScrollBar1.Location = New System.Drawing.Point(102, 10)
		Me.VScrollBar1.Maximum = 2
		Me.VScrollBar1.Minimum = 1
		Me.VScrollBar1.Name = "VScrollBar1"
		Me.VScrollBar1.Size = New System.Drawing.Size(16, 26)
		Me.VScrollBar1.TabIndex = 5
		Me.VScrollBar1.Value = 1
		'
		'frmTime
		'
		Me.AcceptButton = Me.cmdOK
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(214, 84)
		Me.ControlBox = False
		Me.Controls.Add(Me.VScrollBar1)
		Me.Controls.Add(Me.StatusBar1)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdOK)
		Me.Controls.Add(Me.Frame1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(429, 327)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmTime"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Time Input"
		CType(Me.StatusBar1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame1.ResumeLayout(False)
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class
