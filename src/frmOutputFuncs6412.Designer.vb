Partial Class frmOutputFuncs6412
#Region "Windows Form Designer generated code "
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
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents txtDigit2 As System.Windows.Forms.TextBox
    Public WithEvents txtDigit1 As System.Windows.Forms.TextBox
    Public WithEvents lstFunctionCode As System.Windows.Forms.ListBox
    Public WithEvents txtFunctionCode As System.Windows.Forms.Label
    Public WithEvents lblComma As System.Windows.Forms.Label
    Public WithEvents fraCode As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOutputFuncs6412))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ToolTip1.Active = True
		Me.cmdOK = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.fraCode = New System.Windows.Forms.GroupBox
		Me.txtDigit2 = New System.Windows.Forms.TextBox
		Me.txtDigit1 = New System.Windows.Forms.TextBox
		Me.lstFunctionCode = New System.Windows.Forms.ListBox
		Me.txtFunctionCode = New System.Windows.Forms.Label
		Me.lblComma = New System.Windows.Forms.Label
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = "Output Functions"
		Me.ClientSize = New System.Drawing.Size(601, 233)
		Me.Location = New System.Drawing.Point(266, 251)
		Me.ControlBox = False
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmOutputFuncs6412"
		Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdOK.Text = "&OK"
		Me.AcceptButton = Me.cmdOK
		Me.cmdOK.Size = New System.Drawing.Size(74, 27)
		Me.cmdOK.Location = New System.Drawing.Point(357, 194)
		Me.cmdOK.TabIndex = 6
		Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.CausesValidation = True
		Me.cmdOK.Enabled = True
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.TabStop = True
		Me.cmdOK.Name = "cmdOK"
		Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.CancelButton = Me.cmdCancel
		Me.cmdCancel.Text = "&Cancel"
		Me.cmdCancel.Size = New System.Drawing.Size(74, 27)
		Me.cmdCancel.Location = New System.Drawing.Point(442, 194)
		Me.cmdCancel.TabIndex = 7
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.CausesValidation = True
		Me.cmdCancel.Enabled = True
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.TabStop = True
		Me.cmdCancel.Name = "cmdCancel"
		Me.fraCode.Text = "Set &Function Code"
		Me.fraCode.Size = New System.Drawing.Size(583, 167)
		Me.fraCode.Location = New System.Drawing.Point(14, 14)
		Me.fraCode.TabIndex = 0
		Me.fraCode.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraCode.BackColor = System.Drawing.SystemColors.Control
		Me.fraCode.Enabled = True
		Me.fraCode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraCode.Visible = True
		Me.fraCode.Name = "fraCode"
		Me.txtDigit2.AutoSize = False
		Me.txtDigit2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.txtDigit2.Size = New System.Drawing.Size(21, 19)
		Me.txtDigit2.Location = New System.Drawing.Point(42, 23)
		Me.txtDigit2.MaxLength = 2
		Me.txtDigit2.TabIndex = 3
		Me.txtDigit2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDigit2.AcceptsReturn = True
		Me.txtDigit2.BackColor = System.Drawing.SystemColors.Window
		Me.txtDigit2.CausesValidation = True
		Me.txtDigit2.Enabled = True
		Me.txtDigit2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDigit2.HideSelection = True
		Me.txtDigit2.ReadOnly = False
		Me.txtDigit2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDigit2.Multiline = False
		Me.txtDigit2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDigit2.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtDigit2.TabStop = True
		Me.txtDigit2.Visible = True
		Me.txtDigit2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtDigit2.Name = "txtDigit2"
		Me.txtDigit1.AutoSize = False
		Me.txtDigit1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.txtDigit1.Size = New System.Drawing.Size(21, 19)
		Me.txtDigit1.Location = New System.Drawing.Point(16, 23)
		Me.txtDigit1.MaxLength = 1
		Me.txtDigit1.TabIndex = 1
		Me.txtDigit1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDigit1.AcceptsReturn = True
		Me.txtDigit1.BackColor = System.Drawing.SystemColors.Window
		Me.txtDigit1.CausesValidation = True
		Me.txtDigit1.Enabled = True
		Me.txtDigit1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDigit1.HideSelection = True
		Me.txtDigit1.ReadOnly = False
		Me.txtDigit1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDigit1.Multiline = False
		Me.txtDigit1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDigit1.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtDigit1.TabStop = True
		Me.txtDigit1.Visible = True
		Me.txtDigit1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtDigit1.Name = "txtDigit1"
		Me.lstFunctionCode.Size = New System.Drawing.Size(551, 111)
		Me.lstFunctionCode.Location = New System.Drawing.Point(16, 44)
		Me.lstFunctionCode.TabIndex = 5
		Me.lstFunctionCode.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstFunctionCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lstFunctionCode.BackColor = System.Drawing.SystemColors.Window
		Me.lstFunctionCode.CausesValidation = True
		Me.lstFunctionCode.Enabled = True
		Me.lstFunctionCode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstFunctionCode.IntegralHeight = True
		Me.lstFunctionCode.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstFunctionCode.SelectionMode = System.Windows.Forms.SelectionMode.One
		Me.lstFunctionCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstFunctionCode.Sorted = False
		Me.lstFunctionCode.TabStop = True
		Me.lstFunctionCode.Visible = True
		Me.lstFunctionCode.MultiColumn = False
		Me.lstFunctionCode.Name = "lstFunctionCode"
		Me.txtFunctionCode.BackColor = System.Drawing.SystemColors.Window
		Me.txtFunctionCode.Size = New System.Drawing.Size(500, 19)
		Me.txtFunctionCode.Location = New System.Drawing.Point(67, 23)
		Me.txtFunctionCode.TabIndex = 4
		Me.txtFunctionCode.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFunctionCode.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.txtFunctionCode.Enabled = True
		Me.txtFunctionCode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtFunctionCode.Cursor = System.Windows.Forms.Cursors.Default
		Me.txtFunctionCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFunctionCode.UseMnemonic = True
		Me.txtFunctionCode.Visible = True
		Me.txtFunctionCode.AutoSize = False
		Me.txtFunctionCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtFunctionCode.Name = "txtFunctionCode"
		Me.lblComma.Text = ","
		Me.lblComma.Size = New System.Drawing.Size(4, 14)
		Me.lblComma.Location = New System.Drawing.Point(37, 30)
		Me.lblComma.TabIndex = 2
		Me.lblComma.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblComma.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblComma.BackColor = System.Drawing.SystemColors.Control
		Me.lblComma.Enabled = True
		Me.lblComma.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblComma.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblComma.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblComma.UseMnemonic = True
		Me.lblComma.Visible = True
		Me.lblComma.AutoSize = False
		Me.lblComma.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblComma.Name = "lblComma"
		Me.Controls.Add(cmdOK)
		Me.Controls.Add(cmdCancel)
		Me.Controls.Add(fraCode)
		Me.fraCode.Controls.Add(txtDigit2)
		Me.fraCode.Controls.Add(txtDigit1)
		Me.fraCode.Controls.Add(lstFunctionCode)
		Me.fraCode.Controls.Add(txtFunctionCode)
		Me.fraCode.Controls.Add(lblComma)
	End Sub
#End Region 
End Class
