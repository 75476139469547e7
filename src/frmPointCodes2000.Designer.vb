<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmPointCodes2000
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'The start-up form's first instance is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Form_Initialize_Renamed()
	End Sub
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
	Public WithEvents _cmbDigit_5 As System.Windows.Forms.ComboBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents _cmbDigit_4 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbDigit_3 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbDigit_2 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbDigit_1 As System.Windows.Forms.ComboBox
	Public WithEvents _lblDigit_5 As System.Windows.Forms.Label
	Public WithEvents _lblDigit_4 As System.Windows.Forms.Label
	Public WithEvents _lblDigit_3 As System.Windows.Forms.Label
	Public WithEvents _lblDigit_2 As System.Windows.Forms.Label
	Public WithEvents _lblDigit_1 As System.Windows.Forms.Label
	Public WithEvents lblPointCode As System.Windows.Forms.Label
	Public WithEvents lblPointText As System.Windows.Forms.Label
	Public WithEvents cmbDigit As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents lblDigit As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPointCodes2000))
        Me.components = New System.ComponentModel.Container
        ToolTip1 = New System.Windows.Forms.ToolTip(components)
        ToolTip1.Active = True
        Me._cmbDigit_5 = New System.Windows.Forms.ComboBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me._cmbDigit_4 = New System.Windows.Forms.ComboBox
        Me._cmbDigit_3 = New System.Windows.Forms.ComboBox
        Me._cmbDigit_2 = New System.Windows.Forms.ComboBox
        Me._cmbDigit_1 = New System.Windows.Forms.ComboBox
        Me._lblDigit_5 = New System.Windows.Forms.Label
        Me._lblDigit_4 = New System.Windows.Forms.Label
        Me._lblDigit_3 = New System.Windows.Forms.Label
        Me._lblDigit_2 = New System.Windows.Forms.Label
        Me._lblDigit_1 = New System.Windows.Forms.Label
        Me.lblPointCode = New System.Windows.Forms.Label
        Me.lblPointText = New System.Windows.Forms.Label
        Me.cmbDigit = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.lblDigit = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.cmbDigit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDigit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Text = "Point Codes"
        Me.ClientSize = New System.Drawing.Size(409, 227)
        Me.Location = New System.Drawing.Point(252, 156)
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
        Me.Name = "frmPointCodes2000"
        Me._cmbDigit_5.Size = New System.Drawing.Size(334, 21)
        Me._cmbDigit_5.Location = New System.Drawing.Point(57, 190)
        Me._cmbDigit_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbDigit_5.TabIndex = 13
        Me._cmbDigit_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbDigit_5.BackColor = System.Drawing.SystemColors.Window
        Me._cmbDigit_5.CausesValidation = True
        Me._cmbDigit_5.Enabled = True
        Me._cmbDigit_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbDigit_5.IntegralHeight = True
        Me._cmbDigit_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbDigit_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbDigit_5.Sorted = False
        Me._cmbDigit_5.TabStop = True
        Me._cmbDigit_5.Visible = True
        Me._cmbDigit_5.Name = "_cmbDigit_5"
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
        Me._cmbDigit_4.Size = New System.Drawing.Size(334, 21)
        Me._cmbDigit_4.Location = New System.Drawing.Point(57, 157)
        Me._cmbDigit_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbDigit_4.TabIndex = 11
        Me._cmbDigit_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbDigit_4.BackColor = System.Drawing.SystemColors.Window
        Me._cmbDigit_4.CausesValidation = True
        Me._cmbDigit_4.Enabled = True
        Me._cmbDigit_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cmbDigit_4.IntegralHeight = True
        Me._cmbDigit_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbDigit_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbDigit_4.Sorted = False
        Me._cmbDigit_4.TabStop = True
        Me._cmbDigit_4.Visible = True
        Me._cmbDigit_4.Name = "_cmbDigit_4"
        Me._cmbDigit_3.Size = New System.Drawing.Size(334, 21)
        Me._cmbDigit_3.Location = New System.Drawing.Point(57, 124)
        Me._cmbDigit_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbDigit_3.TabIndex = 9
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
        Me._cmbDigit_2.Location = New System.Drawing.Point(57, 90)
        Me._cmbDigit_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbDigit_2.TabIndex = 7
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
        Me._cmbDigit_1.Location = New System.Drawing.Point(57, 57)
        Me._cmbDigit_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbDigit_1.TabIndex = 5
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
        Me._lblDigit_5.Text = "Digit &5:"
        Me._lblDigit_5.Size = New System.Drawing.Size(34, 17)
        Me._lblDigit_5.Location = New System.Drawing.Point(17, 194)
        Me._lblDigit_5.TabIndex = 12
        Me._lblDigit_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDigit_5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._lblDigit_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblDigit_5.Enabled = True
        Me._lblDigit_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblDigit_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDigit_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDigit_5.UseMnemonic = True
        Me._lblDigit_5.Visible = True
        Me._lblDigit_5.AutoSize = False
        Me._lblDigit_5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._lblDigit_5.Name = "_lblDigit_5"
        Me._lblDigit_4.Text = "Digit &4:"
        Me._lblDigit_4.Size = New System.Drawing.Size(34, 17)
        Me._lblDigit_4.Location = New System.Drawing.Point(17, 160)
        Me._lblDigit_4.TabIndex = 10
        Me._lblDigit_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDigit_4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._lblDigit_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblDigit_4.Enabled = True
        Me._lblDigit_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblDigit_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDigit_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDigit_4.UseMnemonic = True
        Me._lblDigit_4.Visible = True
        Me._lblDigit_4.AutoSize = False
        Me._lblDigit_4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._lblDigit_4.Name = "_lblDigit_4"
        Me._lblDigit_3.Text = "Digit &3:"
        Me._lblDigit_3.Size = New System.Drawing.Size(34, 17)
        Me._lblDigit_3.Location = New System.Drawing.Point(17, 127)
        Me._lblDigit_3.TabIndex = 8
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
        Me._lblDigit_2.Text = "Digit &2:"
        Me._lblDigit_2.Size = New System.Drawing.Size(34, 17)
        Me._lblDigit_2.Location = New System.Drawing.Point(17, 94)
        Me._lblDigit_2.TabIndex = 6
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
        Me._lblDigit_1.Text = "Digit &1:"
        Me._lblDigit_1.Size = New System.Drawing.Size(34, 17)
        Me._lblDigit_1.Location = New System.Drawing.Point(17, 60)
        Me._lblDigit_1.TabIndex = 4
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
        Me.lblPointCode.BackColor = System.Drawing.SystemColors.HighlightText
        Me.lblPointCode.Text = "0000A"
        Me.lblPointCode.Size = New System.Drawing.Size(36, 18)
        Me.lblPointCode.Location = New System.Drawing.Point(132, 11)
        Me.lblPointCode.TabIndex = 1
        Me.lblPointCode.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPointCode.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPointCode.Enabled = True
        Me.lblPointCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPointCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPointCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPointCode.UseMnemonic = True
        Me.lblPointCode.Visible = True
        Me.lblPointCode.AutoSize = False
        Me.lblPointCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPointCode.Name = "lblPointCode"
        Me.lblPointText.Text = "Point N Code:"
        Me.lblPointText.Size = New System.Drawing.Size(117, 16)
        Me.lblPointText.Location = New System.Drawing.Point(17, 13)
        Me.lblPointText.TabIndex = 0
        Me.lblPointText.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPointText.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPointText.BackColor = System.Drawing.SystemColors.Control
        Me.lblPointText.Enabled = True
        Me.lblPointText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPointText.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPointText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPointText.UseMnemonic = True
        Me.lblPointText.Visible = True
        Me.lblPointText.AutoSize = False
        Me.lblPointText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblPointText.Name = "lblPointText"
        Me.Controls.Add(_cmbDigit_5)
        Me.Controls.Add(cmdCancel)
        Me.Controls.Add(cmdOK)
        Me.Controls.Add(_cmbDigit_4)
        Me.Controls.Add(_cmbDigit_3)
        Me.Controls.Add(_cmbDigit_2)
        Me.Controls.Add(_cmbDigit_1)
        Me.Controls.Add(_lblDigit_5)
        Me.Controls.Add(_lblDigit_4)
        Me.Controls.Add(_lblDigit_3)
        Me.Controls.Add(_lblDigit_2)
        Me.Controls.Add(_lblDigit_1)
        Me.Controls.Add(lblPointCode)
        Me.Controls.Add(lblPointText)
        Me.cmbDigit.SetIndex(_cmbDigit_5, CType(5, Short))
        Me.cmbDigit.SetIndex(_cmbDigit_4, CType(4, Short))
        Me.cmbDigit.SetIndex(_cmbDigit_3, CType(3, Short))
        Me.cmbDigit.SetIndex(_cmbDigit_2, CType(2, Short))
        Me.cmbDigit.SetIndex(_cmbDigit_1, CType(1, Short))
        Me.lblDigit.SetIndex(_lblDigit_5, CType(5, Short))
        Me.lblDigit.SetIndex(_lblDigit_4, CType(4, Short))
        Me.lblDigit.SetIndex(_lblDigit_3, CType(3, Short))
        Me.lblDigit.SetIndex(_lblDigit_2, CType(2, Short))
        Me.lblDigit.SetIndex(_lblDigit_1, CType(1, Short))
        CType(Me.lblDigit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDigit, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
#End Region 
End Class
