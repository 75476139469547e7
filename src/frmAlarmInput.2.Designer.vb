<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlarmInput
    Inherits System.Windows.Forms.Form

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
        Me.cmdcancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.lblAlarmInput = New System.Windows.Forms.Label
        Me.cmbAlarmInput = New System.Windows.Forms.ComboBox
        Me.fraAlarmInput = New System.Windows.Forms.GroupBox
        Me.fraAlarmInput.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdcancel
        '
        Me.cmdcancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdcancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdcancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdcancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdcancel.Location = New System.Drawing.Point(425, 82)
        Me.cmdcancel.Name = "cmdcancel"
        Me.cmdcancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdcancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdcancel.TabIndex = 3
        Me.cmdcancel.Text = "&Cancel"
        Me.cmdcancel.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(344, 82)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "&Ok"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'lblAlarmInput
        '
        Me.lblAlarmInput.BackColor = System.Drawing.SystemColors.Control
        Me.lblAlarmInput.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAlarmInput.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlarmInput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAlarmInput.Location = New System.Drawing.Point(13, 27)
        Me.lblAlarmInput.Name = "lblAlarmInput"
        Me.lblAlarmInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAlarmInput.Size = New System.Drawing.Size(113, 43)
        Me.lblAlarmInput.TabIndex = 0
        Me.lblAlarmInput.Text = "Alarm Inputs"
        '
        'cmbAlarmInput
        '
        Me.cmbAlarmInput.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAlarmInput.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbAlarmInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAlarmInput.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAlarmInput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbAlarmInput.Location = New System.Drawing.Point(132, 27)
        Me.cmbAlarmInput.Name = "cmbAlarmInput"
        Me.cmbAlarmInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbAlarmInput.Size = New System.Drawing.Size(353, 22)
        Me.cmbAlarmInput.TabIndex = 1
        '
        'fraAlarmInput
        '
        Me.fraAlarmInput.Controls.Add(Me.cmbAlarmInput)
        Me.fraAlarmInput.Controls.Add(Me.lblAlarmInput)
        Me.fraAlarmInput.Location = New System.Drawing.Point(8, 3)
        Me.fraAlarmInput.Name = "fraAlarmInput"
        Me.fraAlarmInput.Size = New System.Drawing.Size(492, 73)
        Me.fraAlarmInput.TabIndex = 4
        Me.fraAlarmInput.TabStop = False
        Me.fraAlarmInput.Text = "Alarm Settings"
        '
        'frmAlarmInput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(506, 113)
        Me.Controls.Add(Me.fraAlarmInput)
        Me.Controls.Add(Me.cmdcancel)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAlarmInput"
        Me.ShowInTaskbar = False
        Me.Text = "frmAlarmInput"
        Me.fraAlarmInput.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
