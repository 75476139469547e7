Partial Class frmPulseCount6412
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cbPulseCountTime As System.Windows.Forms.ComboBox
	Public WithEvents cbPulseCount As System.Windows.Forms.ComboBox
	Public WithEvents lblWithin As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPulseCount6412))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ToolTip1.Active = True
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cbPulseCountTime = New System.Windows.Forms.ComboBox()
        Me.cbPulseCount = New System.Windows.Forms.ComboBox()
        Me.lblWithin = New System.Windows.Forms.Label()
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Text = "Pulse Count / Pulse Count Time"
        Me.ClientSize = New System.Drawing.Size(625, 74)
        Me.Location = New System.Drawing.Point(333, 305)
        Me.ControlBox = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Enabled = True
        Me.KeyPreview = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmPulseCount6412"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CancelButton = Me.cmdCancel
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.Size = New System.Drawing.Size(70, 24)
        Me.cmdCancel.Location = New System.Drawing.Point(544, 40)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.cmdOK.Size = New System.Drawing.Size(70, 24)
        Me.cmdOK.Location = New System.Drawing.Point(544, 8)
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.CausesValidation = True
        Me.cmdOK.Enabled = True
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.TabStop = True
        Me.cmdOK.Name = "cmdOK"
        Me.cbPulseCountTime.Size = New System.Drawing.Size(446, 21)
        Me.cbPulseCountTime.Location = New System.Drawing.Point(80, 40)
        Me.cbPulseCountTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPulseCountTime.TabIndex = 2
        Me.cbPulseCountTime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPulseCountTime.BackColor = System.Drawing.SystemColors.Window
        Me.cbPulseCountTime.CausesValidation = True
        Me.cbPulseCountTime.Enabled = True
        Me.cbPulseCountTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbPulseCountTime.IntegralHeight = True
        Me.cbPulseCountTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbPulseCountTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbPulseCountTime.Sorted = False
        Me.cbPulseCountTime.TabStop = True
        Me.cbPulseCountTime.Visible = True
        Me.cbPulseCountTime.Name = "cbPulseCountTime"
        Me.cbPulseCount.Size = New System.Drawing.Size(331, 21)
        Me.cbPulseCount.Location = New System.Drawing.Point(8, 8)
        Me.cbPulseCount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPulseCount.TabIndex = 0
        Me.cbPulseCount.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPulseCount.BackColor = System.Drawing.SystemColors.Window
        Me.cbPulseCount.CausesValidation = True
        Me.cbPulseCount.Enabled = True
        Me.cbPulseCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbPulseCount.IntegralHeight = True
        Me.cbPulseCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbPulseCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbPulseCount.Sorted = False
        Me.cbPulseCount.TabStop = True
        Me.cbPulseCount.Visible = True
        Me.cbPulseCount.Name = "cbPulseCount"
        Me.lblWithin.Text = "WITHI&N"
        Me.lblWithin.Size = New System.Drawing.Size(50, 17)
        Me.lblWithin.Location = New System.Drawing.Point(8, 40)
        Me.lblWithin.TabIndex = 1
        Me.lblWithin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWithin.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblWithin.BackColor = System.Drawing.SystemColors.Control
        Me.lblWithin.Enabled = True
        Me.lblWithin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWithin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWithin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWithin.UseMnemonic = True
        Me.lblWithin.Visible = True
        Me.lblWithin.AutoSize = False
        Me.lblWithin.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblWithin.Name = "lblWithin"
        Me.Controls.Add(cmdCancel)
        Me.Controls.Add(cmdOK)
        Me.Controls.Add(cbPulseCountTime)
        Me.Controls.Add(cbPulseCount)
        Me.Controls.Add(lblWithin)
    End Sub
End Class
