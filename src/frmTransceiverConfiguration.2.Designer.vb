<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmTransceiverConfiguration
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
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdcancel = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me.fraInertiaSensor = New System.Windows.Forms.GroupBox
		Me.cmbInertiaSensor = New System.Windows.Forms.ComboBox
		Me.lblInertiaRange = New System.Windows.Forms.Label
		Me.fraMotionSensor = New System.Windows.Forms.GroupBox
		Me.cmbMotionSensor = New System.Windows.Forms.ComboBox
		Me.lblSensitivityRange = New System.Windows.Forms.Label
		Me.fraInertiaSensor.SuspendLayout()
		Me.fraMotionSensor.SuspendLayout()
		Me.SuspendLayout()
		Me.cmdcancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdcancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdcancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdcancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdcancel.Location = New System.Drawing.Point(438, 86)
		Me.cmdcancel.Name = "cmdcancel"
		Me.cmdcancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdcancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdcancel.TabIndex = 3
		Me.cmdcancel.Text = "&Cancel"
		Me.cmdcancel.UseVisualStyleBackColor = False
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(357, 86)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(75, 23)
		Me.cmdOK.TabIndex = 2
		Me.cmdOK.Text = "&Ok"
		Me.cmdOK.UseVisualStyleBackColor = False
		Me.fraInertiaSensor.BackColor = System.Drawing.SystemColors.Control
		Me.fraInertiaSensor.Controls.Add(Me.cmbInertiaSensor)
		Me.fraInertiaSensor.Controls.Add(Me.lblInertiaRange)
		Me.fraInertiaSensor.Enabled = False
		Me.fraInertiaSensor.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraInertiaSensor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraInertiaSensor.Location = New System.Drawing.Point(8, 3)
		Me.fraInertiaSensor.Name = "fraInertiaSensor"
		Me.fraInertiaSensor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraInertiaSensor.Size = New System.Drawing.Size(505, 77)
		Me.fraInertiaSensor.TabIndex = 1
		Me.fraInertiaSensor.TabStop = False
		Me.fraInertiaSensor.Text = "Inertia Sensor Settings"
		Me.cmbInertiaSensor.BackColor = System.Drawing.SystemColors.Window
		Me.cmbInertiaSensor.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbInertiaSensor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbInertiaSensor.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbInertiaSensor.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbInertiaSensor.Location = New System.Drawing.Point(127, 26)
		Me.cmbInertiaSensor.Name = "cmbInertiaSensor"
		Me.cmbInertiaSensor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbInertiaSensor.Size = New System.Drawing.Size(353, 22)
		Me.cmbInertiaSensor.TabIndex = 6
		Me.lblInertiaRange.BackColor = System.Drawing.SystemColors.Control
		Me.lblInertiaRange.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblInertiaRange.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblInertiaRange.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblInertiaRange.Location = New System.Drawing.Point(7, 29)
		Me.lblInertiaRange.Name = "lblInertiaRange"
		Me.lblInertiaRange.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblInertiaRange.Size = New System.Drawing.Size(105, 33)
		Me.lblInertiaRange.TabIndex = 5
		Me.lblInertiaRange.Text = "Sensitivity Range"
		Me.fraMotionSensor.BackColor = System.Drawing.SystemColors.Control
		Me.fraMotionSensor.Controls.Add(Me.cmbMotionSensor)
		Me.fraMotionSensor.Controls.Add(Me.lblSensitivityRange)
		Me.fraMotionSensor.Enabled = False
		Me.fraMotionSensor.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraMotionSensor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraMotionSensor.Location = New System.Drawing.Point(8, 3)
		Me.fraMotionSensor.Name = "fraMotionSensor"
		Me.fraMotionSensor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraMotionSensor.Size = New System.Drawing.Size(505, 77)
		Me.fraMotionSensor.TabIndex = 0
		Me.fraMotionSensor.TabStop = False
		Me.fraMotionSensor.Text = "Motion Sensor Settings"
		Me.cmbMotionSensor.BackColor = System.Drawing.SystemColors.Window
		Me.cmbMotionSensor.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbMotionSensor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbMotionSensor.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbMotionSensor.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbMotionSensor.Location = New System.Drawing.Point(146, 27)
		Me.cmbMotionSensor.Name = "cmbMotionSensor"
		Me.cmbMotionSensor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbMotionSensor.Size = New System.Drawing.Size(329, 22)
		Me.cmbMotionSensor.TabIndex = 4
		Me.lblSensitivityRange.BackColor = System.Drawing.SystemColors.Control
		Me.lblSensitivityRange.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSensitivityRange.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSensitivityRange.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSensitivityRange.Location = New System.Drawing.Point(16, 27)
		Me.lblSensitivityRange.Name = "lblSensitivityRange"
		Me.lblSensitivityRange.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSensitivityRange.Size = New System.Drawing.Size(105, 33)
		Me.lblSensitivityRange.TabIndex = 7
		Me.lblSensitivityRange.Text = "Sensitivity Range"
		Me.AcceptButton = Me.cmdOK
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmdcancel
		Me.ClientSize = New System.Drawing.Size(520, 115)
		Me.Controls.Add(Me.cmdcancel)
		Me.Controls.Add(Me.cmdOK)
		Me.Controls.Add(Me.fraInertiaSensor)
		Me.Controls.Add(Me.fraMotionSensor)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmTransceiverConfiguration"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Text = "WSN Sensor Sensitivity"
		Me.fraInertiaSensor.ResumeLayout(False)
		Me.fraMotionSensor.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
