<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExternalPower
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmbExternalInput = New System.Windows.Forms.ComboBox()
        Me.cmdcancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.lblExternalPowerRange = New System.Windows.Forms.Label()
        Me.fraExternalPower = New System.Windows.Forms.GroupBox()
        Me.fraExternalPower.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbExternalInput
        '
        Me.cmbExternalInput.BackColor = System.Drawing.SystemColors.Window
        Me.cmbExternalInput.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbExternalInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbExternalInput.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbExternalInput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbExternalInput.Location = New System.Drawing.Point(142, 34)
        Me.cmbExternalInput.Name = "cmbExternalInput"
        Me.cmbExternalInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbExternalInput.Size = New System.Drawing.Size(353, 22)
        Me.cmbExternalInput.TabIndex = 1
        '
        'cmdcancel
        '
        Me.cmdcancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdcancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdcancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdcancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdcancel.Location = New System.Drawing.Point(436, 91)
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
        Me.cmdOK.Location = New System.Drawing.Point(355, 91)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "&Ok"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'lblExternalPowerRange
        '
        Me.lblExternalPowerRange.BackColor = System.Drawing.SystemColors.Control
        Me.lblExternalPowerRange.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblExternalPowerRange.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExternalPowerRange.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExternalPowerRange.Location = New System.Drawing.Point(23, 34)
        Me.lblExternalPowerRange.Name = "lblExternalPowerRange"
        Me.lblExternalPowerRange.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExternalPowerRange.Size = New System.Drawing.Size(113, 41)
        Me.lblExternalPowerRange.TabIndex = 0
        Me.lblExternalPowerRange.Text = "External Power Input"
        '
        'fraExternalPower
        '
        Me.fraExternalPower.Controls.Add(Me.cmbExternalInput)
        Me.fraExternalPower.Controls.Add(Me.lblExternalPowerRange)
        Me.fraExternalPower.Location = New System.Drawing.Point(8, 3)
        Me.fraExternalPower.Name = "fraExternalPower"
        Me.fraExternalPower.Size = New System.Drawing.Size(503, 82)
        Me.fraExternalPower.TabIndex = 4
        Me.fraExternalPower.TabStop = False
        Me.fraExternalPower.Text = "External Power Settings"
        '
        'frmExternalPower
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(519, 118)
        Me.Controls.Add(Me.fraExternalPower)
        Me.Controls.Add(Me.cmdcancel)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExternalPower"
        Me.ShowInTaskbar = False
        Me.Text = "ExternalPower"
        Me.fraExternalPower.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
