Option Strict Off
Option Explicit On

Partial Class frmRelayParams2000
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
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRelayParams2000))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ToolTip1.Active = True
        Me.cmbFunction = New System.Windows.Forms.ComboBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.lstMSParam = New System.Windows.Forms.CheckedListBox
        Me.lblParameter = New System.Windows.Forms.Label
        Me.lblFunction = New System.Windows.Forms.Label
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Text = "Relay Parameter"
        Me.ClientSize = New System.Drawing.Size(295, 188)
        Me.Location = New System.Drawing.Point(423, 189)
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
        Me.Name = "frmRelayParams2000"
        Me.cmbFunction.Size = New System.Drawing.Size(154, 21)
        Me.cmbFunction.Location = New System.Drawing.Point(136, 8)
        Me.cmbFunction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFunction.TabIndex = 1
        Me.cmbFunction.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFunction.BackColor = System.Drawing.SystemColors.Window
        Me.cmbFunction.CausesValidation = True
        Me.cmbFunction.Enabled = True
        Me.cmbFunction.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFunction.IntegralHeight = True
        Me.cmbFunction.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbFunction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFunction.Sorted = False
        Me.cmbFunction.TabStop = True
        Me.cmbFunction.Visible = True
        Me.cmbFunction.Name = "cmbFunction"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CancelButton = Me.cmdCancel
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.Size = New System.Drawing.Size(67, 25)
        Me.cmdCancel.Location = New System.Drawing.Point(217, 88)
        Me.cmdCancel.TabIndex = 5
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
        Me.cmdOK.Size = New System.Drawing.Size(67, 25)
        Me.cmdOK.Location = New System.Drawing.Point(217, 55)
        Me.cmdOK.TabIndex = 4
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.CausesValidation = True
        Me.cmdOK.Enabled = True
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.TabStop = True
        Me.cmdOK.Name = "cmdOK"
        Me.lstMSParam.Size = New System.Drawing.Size(185, 124)
        Me.lstMSParam.Location = New System.Drawing.Point(8, 55)
        Me.lstMSParam.Items.AddRange(New Object(){"MultiSelectList Param"})
        Me.lstMSParam.TabIndex = 3
        Me.lstMSParam.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMSParam.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lstMSParam.BackColor = System.Drawing.SystemColors.Window
        Me.lstMSParam.CausesValidation = True
        Me.lstMSParam.Enabled = True
        Me.lstMSParam.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstMSParam.IntegralHeight = True
        Me.lstMSParam.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstMSParam.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.lstMSParam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstMSParam.Sorted = False
        Me.lstMSParam.TabStop = True
        Me.lstMSParam.Visible = True
        Me.lstMSParam.MultiColumn = False
        Me.lstMSParam.Name = "lstMSParam"
        Me.lblParameter.Text = "&Parameter:"
        Me.lblParameter.Size = New System.Drawing.Size(134, 14)
        Me.lblParameter.Location = New System.Drawing.Point(10, 37)
        Me.lblParameter.TabIndex = 2
        Me.lblParameter.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameter.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblParameter.BackColor = System.Drawing.SystemColors.Control
        Me.lblParameter.Enabled = True
        Me.lblParameter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblParameter.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblParameter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblParameter.UseMnemonic = True
        Me.lblParameter.Visible = True
        Me.lblParameter.AutoSize = False
        Me.lblParameter.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblParameter.Name = "lblParameter"
        Me.lblFunction.Text = "&Function:"
        Me.lblFunction.Size = New System.Drawing.Size(111, 17)
        Me.lblFunction.Location = New System.Drawing.Point(10, 8)
        Me.lblFunction.TabIndex = 0
        Me.lblFunction.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFunction.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblFunction.BackColor = System.Drawing.SystemColors.Control
        Me.lblFunction.Enabled = True
        Me.lblFunction.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFunction.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFunction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFunction.UseMnemonic = True
        Me.lblFunction.Visible = True
        Me.lblFunction.AutoSize = False
        Me.lblFunction.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblFunction.Name = "lblFunction"
        Me.Controls.Add(cmbFunction)
        Me.Controls.Add(cmdCancel)
        Me.Controls.Add(cmdOK)
        Me.Controls.Add(lstMSParam)
        Me.Controls.Add(lblParameter)
        Me.Controls.Add(lblFunction)
    End Sub
#End Region
End Class
