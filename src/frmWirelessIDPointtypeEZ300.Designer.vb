<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWirelessIDPointtypeEZ300
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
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
	Private components As System.ComponentModel.IContainer
	Public WithEvents btnCancel As System.Windows.Forms.Button
	Public WithEvents btnOk As System.Windows.Forms.Button
	Public WithEvents cmbPointtype As System.Windows.Forms.ComboBox
	Friend WithEvents fraPointType As System.Windows.Forms.GroupBox
	Public WithEvents lblPointtype As System.Windows.Forms.Label
	Public WithEvents lblRange As System.Windows.Forms.Label
	Public WithEvents txtValue As System.Windows.Forms.TextBox
	Public WithEvents lblIncrement As System.Windows.Forms.Label
	Public WithEvents txtIncrement As System.Windows.Forms.TextBox
	Public WithEvents txtRanges As System.Windows.Forms.TextBox
	Public WithEvents fraWirelessPointID As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.cmbPointtype = New System.Windows.Forms.ComboBox()
        Me.fraPointType = New System.Windows.Forms.GroupBox()
        Me.lblPointtype = New System.Windows.Forms.Label()
        Me.lblRange = New System.Windows.Forms.Label()
        Me.txtValue = New System.Windows.Forms.TextBox()
        Me.lblIncrement = New System.Windows.Forms.Label()
        Me.txtIncrement = New System.Windows.Forms.TextBox()
        Me.txtRanges = New System.Windows.Forms.TextBox()
        Me.fraWirelessPointID = New System.Windows.Forms.GroupBox()
        Me.fraPointType.SuspendLayout()
        Me.fraWirelessPointID.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(447, 308)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 14
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnOk
        '
        Me.btnOk.BackColor = System.Drawing.SystemColors.Control
        Me.btnOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnOk.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOk.Location = New System.Drawing.Point(366, 308)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 13
        Me.btnOk.Text = "&Ok"
        Me.btnOk.UseVisualStyleBackColor = False
        '
        'cmbPointtype
        '
        Me.cmbPointtype.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPointtype.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbPointtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPointtype.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPointtype.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPointtype.Location = New System.Drawing.Point(139, 33)
        Me.cmbPointtype.Name = "cmbPointtype"
        Me.cmbPointtype.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbPointtype.Size = New System.Drawing.Size(353, 22)
        Me.cmbPointtype.TabIndex = 1
        '
        'fraPointType
        '
        Me.fraPointType.Controls.Add(Me.cmbPointtype)
        Me.fraPointType.Controls.Add(Me.lblPointtype)
        Me.fraPointType.Location = New System.Drawing.Point(21, 222)
        Me.fraPointType.Name = "fraPointType"
        Me.fraPointType.Size = New System.Drawing.Size(501, 80)
        Me.fraPointType.TabIndex = 12
        Me.fraPointType.TabStop = False
        Me.fraPointType.Text = "Point type Settings"
        '
        'lblPointtype
        '
        Me.lblPointtype.BackColor = System.Drawing.SystemColors.Control
        Me.lblPointtype.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPointtype.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPointtype.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPointtype.Location = New System.Drawing.Point(20, 33)
        Me.lblPointtype.Name = "lblPointtype"
        Me.lblPointtype.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPointtype.Size = New System.Drawing.Size(113, 41)
        Me.lblPointtype.TabIndex = 0
        Me.lblPointtype.Text = "Point type"
        '
        'lblRange
        '
        Me.lblRange.BackColor = System.Drawing.SystemColors.Control
        Me.lblRange.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRange.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRange.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRange.Location = New System.Drawing.Point(6, 97)
        Me.lblRange.Name = "lblRange"
        Me.lblRange.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRange.Size = New System.Drawing.Size(89, 25)
        Me.lblRange.TabIndex = 10
        Me.lblRange.Text = "Ranges"
        '
        'txtValue
        '
        Me.txtValue.AcceptsReturn = True
        Me.txtValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtValue.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValue.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtValue.Location = New System.Drawing.Point(24, 31)
        Me.txtValue.MaxLength = 0
        Me.txtValue.Name = "txtValue"
        Me.txtValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtValue.Size = New System.Drawing.Size(468, 20)
        Me.txtValue.TabIndex = 6
        '
        'lblIncrement
        '
        Me.lblIncrement.BackColor = System.Drawing.SystemColors.Control
        Me.lblIncrement.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncrement.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncrement.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncrement.Location = New System.Drawing.Point(8, 72)
        Me.lblIncrement.Name = "lblIncrement"
        Me.lblIncrement.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncrement.Size = New System.Drawing.Size(81, 25)
        Me.lblIncrement.TabIndex = 6
        Me.lblIncrement.Text = "Increment:"
        '
        'txtIncrement
        '
        Me.txtIncrement.AcceptsReturn = True
        Me.txtIncrement.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.txtIncrement.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIncrement.Enabled = False
        Me.txtIncrement.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIncrement.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIncrement.Location = New System.Drawing.Point(80, 72)
        Me.txtIncrement.MaxLength = 0
        Me.txtIncrement.Name = "txtIncrement"
        Me.txtIncrement.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIncrement.Size = New System.Drawing.Size(225, 20)
        Me.txtIncrement.TabIndex = 7
        Me.txtIncrement.Text = "1"
        '
        'txtRanges
        '
        Me.txtRanges.AcceptsReturn = True
        Me.txtRanges.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.txtRanges.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRanges.Enabled = False
        Me.txtRanges.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRanges.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRanges.Location = New System.Drawing.Point(24, 124)
        Me.txtRanges.MaxLength = 0
        Me.txtRanges.Multiline = True
        Me.txtRanges.Name = "txtRanges"
        Me.txtRanges.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRanges.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRanges.Size = New System.Drawing.Size(281, 49)
        Me.txtRanges.TabIndex = 7
        Me.txtRanges.Text = "Text1"
        '
        'fraWirelessPointID
        '
        Me.fraWirelessPointID.BackColor = System.Drawing.SystemColors.Control
        Me.fraWirelessPointID.Controls.Add(Me.txtRanges)
        Me.fraWirelessPointID.Controls.Add(Me.txtIncrement)
        Me.fraWirelessPointID.Controls.Add(Me.lblIncrement)
        Me.fraWirelessPointID.Controls.Add(Me.txtValue)
        Me.fraWirelessPointID.Controls.Add(Me.lblRange)
        Me.fraWirelessPointID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraWirelessPointID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraWirelessPointID.Location = New System.Drawing.Point(21, 12)
        Me.fraWirelessPointID.Name = "fraWirelessPointID"
        Me.fraWirelessPointID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraWirelessPointID.Size = New System.Drawing.Size(501, 191)
        Me.fraWirelessPointID.TabIndex = 11
        Me.fraWirelessPointID.TabStop = False
        Me.fraWirelessPointID.Text = "Wireless Point ID"
        '
        'frmWirelessIDPointtypeEZ300
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(541, 338)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.fraPointType)
        Me.Controls.Add(Me.fraWirelessPointID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWirelessIDPointtypeEZ300"
        Me.Text = "frmWirelessIDPointtypeEZ300"
        Me.fraPointType.ResumeLayout(False)
        Me.fraWirelessPointID.ResumeLayout(False)
        Me.fraWirelessPointID.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
