<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPointtypesEZ300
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
        Me.cmdcancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmbPointtype = New System.Windows.Forms.ComboBox
        Me.fraPointType = New System.Windows.Forms.GroupBox
        Me.lblPointtype = New System.Windows.Forms.Label
        Me.fraPointType.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdcancel
        '
        Me.cmdcancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdcancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdcancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdcancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdcancel.Location = New System.Drawing.Point(436, 98)
        Me.cmdcancel.Name = "cmdcancel"
        Me.cmdcancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdcancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdcancel.TabIndex = 11
        Me.cmdcancel.Text = "&Cancel"
        Me.cmdcancel.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(355, 98)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 10
        Me.cmdOK.Text = "&Ok"
        Me.cmdOK.UseVisualStyleBackColor = False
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
        Me.fraPointType.Location = New System.Drawing.Point(10, 12)
        Me.fraPointType.Name = "fraPointType"
        Me.fraPointType.Size = New System.Drawing.Size(501, 80)
        Me.fraPointType.TabIndex = 9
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
        'frmPointtypesEZ300
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdcancel
        Me.ClientSize = New System.Drawing.Size(520, 127)
        Me.Controls.Add(Me.cmdcancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.fraPointType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPointtypesEZ300"
        Me.Text = "frmPointtypesEZ300"
        Me.fraPointType.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    'UPGRADE_WARNING: Event cmdcancel.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Public WithEvents cmdcancel As System.Windows.Forms.Button
    'UPGRADE_WARNING: Event cmdOK.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmbPointtype As System.Windows.Forms.ComboBox
    Friend WithEvents fraPointType As System.Windows.Forms.GroupBox
    Public WithEvents lblPointtype As System.Windows.Forms.Label
End Class
