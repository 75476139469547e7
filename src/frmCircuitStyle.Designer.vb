<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCircuitStyle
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
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmbCircuitStyle = New System.Windows.Forms.ComboBox()
        Me.cmdcancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.lblCircuitStyle = New System.Windows.Forms.Label()
        Me.fraCircuitStyle = New System.Windows.Forms.GroupBox()
        Me.fraCircuitStyle.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbCircuitStyle
        '
        Me.cmbCircuitStyle.BackColor = System.Drawing.SystemColors.Window
        Me.cmbCircuitStyle.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbCircuitStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCircuitStyle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCircuitStyle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbCircuitStyle.Location = New System.Drawing.Point(139, 33)
        Me.cmbCircuitStyle.Name = "cmbCircuitStyle"
        Me.cmbCircuitStyle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbCircuitStyle.Size = New System.Drawing.Size(353, 22)
        Me.cmbCircuitStyle.TabIndex = 1
        '
        'cmdcancel
        '
        Me.cmdcancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdcancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdcancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdcancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdcancel.Location = New System.Drawing.Point(434, 89)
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
        Me.cmdOK.Location = New System.Drawing.Point(353, 89)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "&Ok"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'lblCircuitStyle
        '
        Me.lblCircuitStyle.BackColor = System.Drawing.SystemColors.Control
        Me.lblCircuitStyle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCircuitStyle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCircuitStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCircuitStyle.Location = New System.Drawing.Point(20, 33)
        Me.lblCircuitStyle.Name = "lblCircuitStyle"
        Me.lblCircuitStyle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCircuitStyle.Size = New System.Drawing.Size(113, 41)
        Me.lblCircuitStyle.TabIndex = 0
        Me.lblCircuitStyle.Text = "Circuit Style Input"
        '
        'fraCircuitStyle
        '
        Me.fraCircuitStyle.Controls.Add(Me.cmbCircuitStyle)
        Me.fraCircuitStyle.Controls.Add(Me.lblCircuitStyle)
        Me.fraCircuitStyle.Location = New System.Drawing.Point(8, 3)
        Me.fraCircuitStyle.Name = "fraCircuitStyle"
        Me.fraCircuitStyle.Size = New System.Drawing.Size(501, 80)
        Me.fraCircuitStyle.TabIndex = 4
        Me.fraCircuitStyle.TabStop = False
        Me.fraCircuitStyle.Text = "Circuit Style Settings"
        '
        'frmCircuitStyle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(515, 117)
        Me.Controls.Add(Me.fraCircuitStyle)
        Me.Controls.Add(Me.cmdcancel)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCircuitStyle"
        Me.ShowInTaskbar = False
        Me.Text = "frmCircuitStyle"
        Me.fraCircuitStyle.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cmbCircuitStyle As System.Windows.Forms.ComboBox
    Public WithEvents cmdcancel As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents lblCircuitStyle As System.Windows.Forms.Label
    Friend WithEvents fraCircuitStyle As System.Windows.Forms.GroupBox
End Class
