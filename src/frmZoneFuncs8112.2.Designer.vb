Option Strict Off
Option Explicit On

Partial Friend Class frmZoneFuncs8112
	Inherits System.Windows.Forms.Form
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
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmZoneFuncs8112))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ToolTip1.Active = True
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me._cmbDigit_3 = New System.Windows.Forms.ComboBox
        Me._cmbDigit_2 = New System.Windows.Forms.ComboBox
        Me._cmbDigit_1 = New System.Windows.Forms.ComboBox
        Me._cmbDigit_0 = New System.Windows.Forms.ComboBox
        Me._lblDigit_3 = New System.Windows.Forms.Label
        Me._lblDigit_2 = New System.Windows.Forms.Label
        Me._lblDigit_1 = New System.Windows.Forms.Label
        Me._lblDigit_0 = New System.Windows.Forms.Label
        Me.lblZoneCode = New System.Windows.Forms.Label
        Me.lblZoneText = New System.Windows.Forms.Label
        Me.cmbDigit = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.lblDigit = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.cmbDigit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDigit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Text = "Zone Functions"
        Me.ClientSize = New System.Drawing.Size(409, 195)
        Me.Location = New System.Drawing.Point(186, 173)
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
        Me.Name = "frmZoneFuncs8112"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CancelButton = Me.cmdCancel
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.Size = New System.Drawing.Size(67, 22)
        Me.cmdCancel.Location = New System.Drawing.Point(321, 15)
        Me.cmdCancel.TabIndex = 3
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
        Me.cmdOK.Size = New System.Drawing.Size(67, 22)
        Me.cmdOK.Location = New System.Drawing.Point(247, 15)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.CausesValidation = True
        Me.cmdOK.Enabled = True
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.TabStop = True
        Me.cmdOK.Name = "cmdOK"
        Me._cmbDigit_3.Size = New System.Drawing.Size(334, 21)
        Me._cmbDigit_3.Location = New System.Drawing.Point(57, 157)
        Me._cmbDigit_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbDigit_3.TabIndex = 11
        Me._cmbDigit_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbDigit_3.BackColor = System.Drawing.SystemColors.Window
        Me._cmbDigit_3.CausesValidation = True
        Me._cmbDigit_3.Enabled = True
        Me._cmbDigit_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbDigit_3.IntegralHeight = True
        Me._cmbDigit_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbDigit_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbDigit_3.Sorted = False
        Me._cmbDigit_3.TabStop = True
        Me._cmbDigit_3.Visible = True
        Me._cmbDigit_3.Name = "_cmbDigit_3"
        Me._cmbDigit_2.Size = New System.Drawing.Size(334, 21)
        Me._cmbDigit_2.Location = New System.Drawing.Point(57, 124)
        Me._cmbDigit_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbDigit_2.TabIndex = 9
        Me._cmbDigit_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbDigit_2.BackColor = System.Drawing.SystemColors.Window
        Me._cmbDigit_2.CausesValidation = True
        Me._cmbDigit_2.Enabled = True
        Me._cmbDigit_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbDigit_2.IntegralHeight = True
        Me._cmbDigit_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbDigit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbDigit_2.Sorted = False
        Me._cmbDigit_2.TabStop = True
        Me._cmbDigit_2.Visible = True
        Me._cmbDigit_2.Name = "_cmbDigit_2"
        Me._cmbDigit_1.Size = New System.Drawing.Size(334, 21)
        Me._cmbDigit_1.Location = New System.Drawing.Point(57, 90)
        Me._cmbDigit_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbDigit_1.TabIndex = 7
        Me._cmbDigit_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbDigit_1.BackColor = System.Drawing.SystemColors.Window
        Me._cmbDigit_1.CausesValidation = True
        Me._cmbDigit_1.Enabled = True
        Me._cmbDigit_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbDigit_1.IntegralHeight = True
        Me._cmbDigit_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbDigit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbDigit_1.Sorted = False
        Me._cmbDigit_1.TabStop = True
        Me._cmbDigit_1.Visible = True
        Me._cmbDigit_1.Name = "_cmbDigit_1"
        Me._cmbDigit_0.Size = New System.Drawing.Size(334, 21)
        Me._cmbDigit_0.Location = New System.Drawing.Point(57, 57)
        Me._cmbDigit_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbDigit_0.TabIndex = 5
        Me._cmbDigit_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbDigit_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbDigit_0.CausesValidation = True
        Me._cmbDigit_0.Enabled = True
        Me._cmbDigit_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbDigit_0.IntegralHeight = True
        Me._cmbDigit_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbDigit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbDigit_0.Sorted = False
        Me._cmbDigit_0.TabStop = True
        Me._cmbDigit_0.Visible = True
        Me._cmbDigit_0.Name = "_cmbDigit_0"
        Me._lblDigit_3.Text = "Digit &4:"
        Me._lblDigit_3.Size = New System.Drawing.Size(34, 17)
        Me._lblDigit_3.Location = New System.Drawing.Point(17, 160)
        Me._lblDigit_3.TabIndex = 10
        Me._lblDigit_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDigit_3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._lblDigit_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblDigit_3.Enabled = True
        Me._lblDigit_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblDigit_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDigit_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDigit_3.UseMnemonic = True
        Me._lblDigit_3.Visible = True
        Me._lblDigit_3.AutoSize = False
        Me._lblDigit_3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._lblDigit_3.Name = "_lblDigit_3"
        Me._lblDigit_2.Text = "Digit &3:"
        Me._lblDigit_2.Size = New System.Drawing.Size(34, 17)
        Me._lblDigit_2.Location = New System.Drawing.Point(17, 127)
        Me._lblDigit_2.TabIndex = 8
        Me._lblDigit_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDigit_2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._lblDigit_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblDigit_2.Enabled = True
        Me._lblDigit_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblDigit_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDigit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDigit_2.UseMnemonic = True
        Me._lblDigit_2.Visible = True
        Me._lblDigit_2.AutoSize = False
        Me._lblDigit_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._lblDigit_2.Name = "_lblDigit_2"
        Me._lblDigit_1.Text = "Digit &2:"
        Me._lblDigit_1.Size = New System.Drawing.Size(34, 17)
        Me._lblDigit_1.Location = New System.Drawing.Point(17, 94)
        Me._lblDigit_1.TabIndex = 6
        Me._lblDigit_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDigit_1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._lblDigit_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblDigit_1.Enabled = True
        Me._lblDigit_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblDigit_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDigit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDigit_1.UseMnemonic = True
        Me._lblDigit_1.Visible = True
        Me._lblDigit_1.AutoSize = False
        Me._lblDigit_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._lblDigit_1.Name = "_lblDigit_1"
        Me._lblDigit_0.Text = "Digit &1:"
        Me._lblDigit_0.Size = New System.Drawing.Size(34, 17)
        Me._lblDigit_0.Location = New System.Drawing.Point(17, 60)
        Me._lblDigit_0.TabIndex = 4
        Me._lblDigit_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDigit_0.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._lblDigit_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblDigit_0.Enabled = True
        Me._lblDigit_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblDigit_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDigit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDigit_0.UseMnemonic = True
        Me._lblDigit_0.Visible = True
        Me._lblDigit_0.AutoSize = False
        Me._lblDigit_0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._lblDigit_0.Name = "_lblDigit_0"
        Me.lblZoneCode.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lblZoneCode.Text = "8888"
        Me.lblZoneCode.Size = New System.Drawing.Size(29, 18)
        Me.lblZoneCode.Location = New System.Drawing.Point(132, 11)
        Me.lblZoneCode.TabIndex = 1
        Me.lblZoneCode.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZoneCode.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblZoneCode.Enabled = True
        Me.lblZoneCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblZoneCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZoneCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZoneCode.UseMnemonic = True
        Me.lblZoneCode.Visible = True
        Me.lblZoneCode.AutoSize = False
        Me.lblZoneCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblZoneCode.Name = "lblZoneCode"
        Me.lblZoneText.Text = "Zone N Function Code:"
        Me.lblZoneText.Size = New System.Drawing.Size(117, 16)
        Me.lblZoneText.Location = New System.Drawing.Point(17, 13)
        Me.lblZoneText.TabIndex = 0
        Me.lblZoneText.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZoneText.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblZoneText.BackColor = System.Drawing.SystemColors.Control
        Me.lblZoneText.Enabled = True
        Me.lblZoneText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblZoneText.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZoneText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZoneText.UseMnemonic = True
        Me.lblZoneText.Visible = True
        Me.lblZoneText.AutoSize = False
        Me.lblZoneText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblZoneText.Name = "lblZoneText"
        Me.Controls.Add(cmdCancel)
        Me.Controls.Add(cmdOK)
        Me.Controls.Add(_cmbDigit_3)
        Me.Controls.Add(_cmbDigit_2)
        Me.Controls.Add(_cmbDigit_1)
        Me.Controls.Add(_cmbDigit_0)
        Me.Controls.Add(_lblDigit_3)
        Me.Controls.Add(_lblDigit_2)
        Me.Controls.Add(_lblDigit_1)
        Me.Controls.Add(_lblDigit_0)
        Me.Controls.Add(lblZoneCode)
        Me.Controls.Add(lblZoneText)
        Me.cmbDigit.SetIndex(_cmbDigit_3, CType(3, Short))
        Me.cmbDigit.SetIndex(_cmbDigit_2, CType(2, Short))
        Me.cmbDigit.SetIndex(_cmbDigit_1, CType(1, Short))
        Me.cmbDigit.SetIndex(_cmbDigit_0, CType(0, Short))
        Me.lblDigit.SetIndex(_lblDigit_3, CType(3, Short))
        Me.lblDigit.SetIndex(_lblDigit_2, CType(2, Short))
        Me.lblDigit.SetIndex(_lblDigit_1, CType(1, Short))
        Me.lblDigit.SetIndex(_lblDigit_0, CType(0, Short))
        CType(Me.lblDigit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDigit, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
#End Region 
End Class
