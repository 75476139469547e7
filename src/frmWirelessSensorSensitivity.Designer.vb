Option Strict Off
Option Explicit On

Partial Class frmWirelessSensorSensitivity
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
	Public WithEvents cmbType2 As System.Windows.Forms.ComboBox
	Public WithEvents CmdCancel As System.Windows.Forms.Button
	Public WithEvents CmdOK As System.Windows.Forms.Button
	Public WithEvents cmbType1 As System.Windows.Forms.ComboBox
	Public WithEvents lblOptions As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmWirelessSensorSensitivity))
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ToolTip1.Active = True
		Me.cmbType2 = New System.Windows.Forms.ComboBox
		Me.CmdCancel = New System.Windows.Forms.Button
		Me.CmdOK = New System.Windows.Forms.Button
		Me.cmbType1 = New System.Windows.Forms.ComboBox
		Me.lblOptions = New System.Windows.Forms.Label
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = "Wireless  Sensor Sensitivity"
		Me.ClientSize = New System.Drawing.Size(302, 122)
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
		Me.Name = "frmWirelessSensorSensitivity"
		Me.cmbType2.Size = New System.Drawing.Size(161, 21)
		Me.cmbType2.Location = New System.Drawing.Point(128, 48)
		Me.cmbType2.TabIndex = 4
		Me.cmbType2.Text = "cmbType2"
		Me.cmbType2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbType2.BackColor = System.Drawing.SystemColors.Window
		Me.cmbType2.CausesValidation = True
		Me.cmbType2.Enabled = True
		Me.cmbType2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbType2.IntegralHeight = True
		Me.cmbType2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbType2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbType2.Sorted = False
		Me.cmbType2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
		Me.cmbType2.TabStop = True
		Me.cmbType2.Visible = True
		Me.cmbType2.Name = "cmbType2"
		Me.CmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.CmdCancel.Text = "&OK"
		Me.AcceptButton = Me.CmdOK
		Me.CmdCancel.Size = New System.Drawing.Size(81, 25)
		Me.CmdCancel.Location = New System.Drawing.Point(112, 80)
		Me.CmdCancel.TabIndex = 2
		Me.CmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.CmdCancel.CausesValidation = True
		Me.CmdCancel.Enabled = True
		Me.CmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdCancel.TabStop = True
		Me.CmdCancel.Name = "CmdCancel"
		Me.CmdOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.CancelButton = Me.CmdCancel
		Me.CmdOK.Text = "&Cancel"
		Me.CmdOK.Size = New System.Drawing.Size(81, 25)
		Me.CmdOK.Location = New System.Drawing.Point(208, 80)
		Me.CmdOK.TabIndex = 1
		Me.CmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.CmdOK.CausesValidation = True
		Me.CmdOK.Enabled = True
		Me.CmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdOK.TabStop = True
		Me.CmdOK.Name = "CmdOK"
		Me.cmbType1.Size = New System.Drawing.Size(161, 21)
		Me.cmbType1.Location = New System.Drawing.Point(128, 16)
		Me.cmbType1.TabIndex = 0
		Me.cmbType1.Text = "cmbType1"
		Me.cmbType1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbType1.BackColor = System.Drawing.SystemColors.Window
		Me.cmbType1.CausesValidation = True
		Me.cmbType1.Enabled = True
		Me.cmbType1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbType1.IntegralHeight = True
		Me.cmbType1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbType1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbType1.Sorted = False
		Me.cmbType1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
		Me.cmbType1.TabStop = True
		Me.cmbType1.Visible = True
		Me.cmbType1.Name = "cmbType1"
		Me.lblOptions.Text = "Options"
		Me.lblOptions.Size = New System.Drawing.Size(81, 17)
		Me.lblOptions.Location = New System.Drawing.Point(8, 16)
		Me.lblOptions.TabIndex = 3
		Me.lblOptions.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOptions.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblOptions.BackColor = System.Drawing.SystemColors.Control
		Me.lblOptions.Enabled = True
		Me.lblOptions.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOptions.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOptions.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOptions.UseMnemonic = True
		Me.lblOptions.Visible = True
		Me.lblOptions.AutoSize = False
		Me.lblOptions.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblOptions.Name = "lblOptions"
		Me.Controls.Add(cmbType2)
		Me.Controls.Add(CmdCancel)
		Me.Controls.Add(CmdOK)
		Me.Controls.Add(cmbType1)
		Me.Controls.Add(lblOptions)
	End Sub
#End Region 
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmWirelessSensorSensitivity
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmWirelessSensorSensitivity
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmWirelessSensorSensitivity
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
End Class
