<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmReportroutingez
#Region "Windows Form Designer generated code "
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmReportroutingez))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ToolTip1.Active = True
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me._optOption_3 = New System.Windows.Forms.RadioButton
        Me._optOption_2 = New System.Windows.Forms.RadioButton
        Me._optOption_1 = New System.Windows.Forms.RadioButton
        Me._optOption_0 = New System.Windows.Forms.RadioButton
        Me.optOption = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(components)
        CType(Me.optOption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Text = "Report Routing"
        Me.ClientSize = New System.Drawing.Size(321, 239)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.ControlBox = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Enabled = True
        Me.KeyPreview = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmReportroutingez"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CancelButton = Me.cmdCancel
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.Size = New System.Drawing.Size(81, 25)
        Me.cmdCancel.Location = New System.Drawing.Point(224, 200)
        Me.cmdCancel.TabIndex = 6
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
        Me.cmdOK.Size = New System.Drawing.Size(81, 25)
        Me.cmdOK.Location = New System.Drawing.Point(120, 200)
        Me.cmdOK.TabIndex = 5
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.CausesValidation = True
        Me.cmdOK.Enabled = True
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.TabStop = True
        Me.cmdOK.Name = "cmdOK"
        Me.Frame1.Text = "Options"
        Me.Frame1.Size = New System.Drawing.Size(289, 177)
        Me.Frame1.Location = New System.Drawing.Point(16, 8)
        Me.Frame1.TabIndex = 0
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Enabled = True
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Visible = True
        Me.Frame1.Name = "Frame1"
        Me._optOption_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._optOption_3.Text = "Both routes"
        Me._optOption_3.Size = New System.Drawing.Size(161, 17)
        Me._optOption_3.Location = New System.Drawing.Point(24, 120)
        Me._optOption_3.TabIndex = 4
        Me._optOption_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optOption_3.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._optOption_3.BackColor = System.Drawing.SystemColors.Control
        Me._optOption_3.CausesValidation = True
        Me._optOption_3.Enabled = True
        Me._optOption_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optOption_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optOption_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optOption_3.Appearance = System.Windows.Forms.Appearance.Normal
        Me._optOption_3.TabStop = True
        Me._optOption_3.Checked = False
        Me._optOption_3.Visible = True
        Me._optOption_3.Name = "_optOption_3"
        Me._optOption_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._optOption_2.Text = "Route B Only"
        Me._optOption_2.Size = New System.Drawing.Size(161, 17)
        Me._optOption_2.Location = New System.Drawing.Point(24, 94)
        Me._optOption_2.TabIndex = 3
        Me._optOption_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optOption_2.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._optOption_2.BackColor = System.Drawing.SystemColors.Control
        Me._optOption_2.CausesValidation = True
        Me._optOption_2.Enabled = True
        Me._optOption_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optOption_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optOption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optOption_2.Appearance = System.Windows.Forms.Appearance.Normal
        Me._optOption_2.TabStop = True
        Me._optOption_2.Checked = False
        Me._optOption_2.Visible = True
        Me._optOption_2.Name = "_optOption_2"
        Me._optOption_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._optOption_1.Text = "Route A Only"
        Me._optOption_1.Size = New System.Drawing.Size(161, 17)
        Me._optOption_1.Location = New System.Drawing.Point(24, 67)
        Me._optOption_1.TabIndex = 2
        Me._optOption_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optOption_1.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._optOption_1.BackColor = System.Drawing.SystemColors.Control
        Me._optOption_1.CausesValidation = True
        Me._optOption_1.Enabled = True
        Me._optOption_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optOption_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optOption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optOption_1.Appearance = System.Windows.Forms.Appearance.Normal
        Me._optOption_1.TabStop = True
        Me._optOption_1.Checked = False
        Me._optOption_1.Visible = True
        Me._optOption_1.Name = "_optOption_1"
        Me._optOption_0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._optOption_0.Text = "Neither route"
        Me._optOption_0.Size = New System.Drawing.Size(161, 17)
        Me._optOption_0.Location = New System.Drawing.Point(24, 40)
        Me._optOption_0.TabIndex = 1
        Me._optOption_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optOption_0.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me._optOption_0.BackColor = System.Drawing.SystemColors.Control
        Me._optOption_0.CausesValidation = True
        Me._optOption_0.Enabled = True
        Me._optOption_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optOption_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optOption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optOption_0.Appearance = System.Windows.Forms.Appearance.Normal
        Me._optOption_0.TabStop = True
        Me._optOption_0.Checked = False
        Me._optOption_0.Visible = True
        Me._optOption_0.Name = "_optOption_0"
        Me.Controls.Add(cmdCancel)
        Me.Controls.Add(cmdOK)
        Me.Controls.Add(Frame1)
        Me.Frame1.Controls.Add(_optOption_3)
        Me.Frame1.Controls.Add(_optOption_2)
        Me.Frame1.Controls.Add(_optOption_1)
        Me.Frame1.Controls.Add(_optOption_0)
        Me.optOption.SetIndex(_optOption_3, CType(3, Short))
        Me.optOption.SetIndex(_optOption_2, CType(2, Short))
        Me.optOption.SetIndex(_optOption_1, CType(1, Short))
        Me.optOption.SetIndex(_optOption_0, CType(0, Short))
        CType(Me.optOption, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents _optOption_3 As System.Windows.Forms.RadioButton
    Public WithEvents _optOption_2 As System.Windows.Forms.RadioButton
    Public WithEvents _optOption_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optOption_0 As System.Windows.Forms.RadioButton
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents optOption As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
#End Region 
End Class
