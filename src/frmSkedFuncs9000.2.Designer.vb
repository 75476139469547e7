Option Strict Off
Option Explicit On
Partial Class frmSkedFuncs9000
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
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSkedFuncs9000))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ToolTip1.Active = True
        Me.lstMSParam2 = New System.Windows.Forms.CheckedListBox()
        Me.lstMSParam1 = New System.Windows.Forms.CheckedListBox()
        Me.txtParameter2 = New System.Windows.Forms.TextBox()
        Me.txtParameter1 = New System.Windows.Forms.TextBox()
        Me.lstParameter1 = New System.Windows.Forms.ListBox()
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.lstParameter2 = New System.Windows.Forms.ListBox()
        Me._Label1_2 = New System.Windows.Forms.Label()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me._Label1_0 = New System.Windows.Forms.Label()
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Text = "Sked Functions"
        Me.ClientSize = New System.Drawing.Size(430, 384)
        Me.Location = New System.Drawing.Point(174, 141)
        Me.ControlBox = False
        Me.ShowInTaskbar = False
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Enabled = True
        Me.KeyPreview = False
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmSkedFuncs9000"
        Me.lstMSParam2.Size = New System.Drawing.Size(128, 139)
        Me.lstMSParam2.Location = New System.Drawing.Point(213, 177)
        Me.lstMSParam2.Items.AddRange(New Object() {"MultiSelectList Param1"})
        Me.lstMSParam2.TabIndex = 11
        Me.lstMSParam2.Visible = False
        Me.lstMSParam2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMSParam2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lstMSParam2.BackColor = System.Drawing.SystemColors.Window
        Me.lstMSParam2.CausesValidation = True
        Me.lstMSParam2.Enabled = True
        Me.lstMSParam2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstMSParam2.IntegralHeight = True
        Me.lstMSParam2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstMSParam2.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.lstMSParam2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstMSParam2.Sorted = False
        Me.lstMSParam2.TabStop = True
        Me.lstMSParam2.MultiColumn = False
        Me.lstMSParam2.Name = "lstMSParam2"
        Me.lstMSParam1.Size = New System.Drawing.Size(128, 124)
        Me.lstMSParam1.Location = New System.Drawing.Point(213, 31)
        Me.lstMSParam1.Items.AddRange(New Object() {"MultiSelectList Param1"})
        Me.lstMSParam1.TabIndex = 1
        Me.lstMSParam1.Visible = False
        Me.lstMSParam1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMSParam1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lstMSParam1.BackColor = System.Drawing.SystemColors.Window
        Me.lstMSParam1.CausesValidation = True
        Me.lstMSParam1.Enabled = True
        Me.lstMSParam1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstMSParam1.IntegralHeight = True
        Me.lstMSParam1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstMSParam1.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.lstMSParam1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstMSParam1.Sorted = False
        Me.lstMSParam1.TabStop = True
        Me.lstMSParam1.MultiColumn = False
        Me.lstMSParam1.Name = "lstMSParam1"
        Me.txtParameter2.AutoSize = False
        Me.txtParameter2.Size = New System.Drawing.Size(126, 19)
        Me.txtParameter2.Location = New System.Drawing.Point(213, 176)
        Me.txtParameter2.TabIndex = 10
        Me.txtParameter2.Visible = False
        Me.txtParameter2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtParameter2.AcceptsReturn = True
        Me.txtParameter2.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtParameter2.BackColor = System.Drawing.SystemColors.Window
        Me.txtParameter2.CausesValidation = True
        Me.txtParameter2.Enabled = True
        Me.txtParameter2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtParameter2.HideSelection = True
        Me.txtParameter2.ReadOnly = False
        Me.txtParameter2.MaxLength = 0
        Me.txtParameter2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtParameter2.MultiLine = False
        Me.txtParameter2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtParameter2.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtParameter2.TabStop = True
        Me.txtParameter2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtParameter2.Name = "txtParameter2"
        Me.txtParameter1.AutoSize = False
        Me.txtParameter1.Size = New System.Drawing.Size(128, 19)
        Me.txtParameter1.Location = New System.Drawing.Point(213, 31)
        Me.txtParameter1.TabIndex = 9
        Me.txtParameter1.Visible = False
        Me.txtParameter1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtParameter1.AcceptsReturn = True
        Me.txtParameter1.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtParameter1.BackColor = System.Drawing.SystemColors.Window
        Me.txtParameter1.CausesValidation = True
        Me.txtParameter1.Enabled = True
        Me.txtParameter1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtParameter1.HideSelection = True
        Me.txtParameter1.ReadOnly = False
        Me.txtParameter1.MaxLength = 0
        Me.txtParameter1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtParameter1.MultiLine = False
        Me.txtParameter1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtParameter1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtParameter1.TabStop = True
        Me.txtParameter1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtParameter1.Name = "txtParameter1"
        Me.lstParameter1.Size = New System.Drawing.Size(128, 124)
        Me.lstParameter1.Location = New System.Drawing.Point(213, 34)
        Me.lstParameter1.Items.AddRange(New Object() {"lstParameter1"})
        Me.lstParameter1.TabIndex = 5
        Me.lstParameter1.Visible = False
        Me.lstParameter1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstParameter1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lstParameter1.BackColor = System.Drawing.SystemColors.Window
        Me.lstParameter1.CausesValidation = True
        Me.lstParameter1.Enabled = True
        Me.lstParameter1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstParameter1.IntegralHeight = True
        Me.lstParameter1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstParameter1.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.lstParameter1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstParameter1.Sorted = False
        Me.lstParameter1.TabStop = True
        Me.lstParameter1.MultiColumn = False
        Me.lstParameter1.Name = "lstParameter1"
        Me.List1.Size = New System.Drawing.Size(187, 345)
        Me.List1.Location = New System.Drawing.Point(8, 32)
        Me.List1.TabIndex = 4
        Me.List1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.List1.BackColor = System.Drawing.SystemColors.Window
        Me.List1.CausesValidation = True
        Me.List1.Enabled = True
        Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.List1.IntegralHeight = True
        Me.List1.Cursor = System.Windows.Forms.Cursors.Default
        Me.List1.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.List1.Sorted = False
        Me.List1.TabStop = True
        Me.List1.Visible = True
        Me.List1.MultiColumn = False
        Me.List1.Name = "List1"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CancelButton = Me.cmdCancel
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.Size = New System.Drawing.Size(71, 25)
        Me.cmdCancel.Location = New System.Drawing.Point(352, 349)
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
        Me.cmdOk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdOk.Text = "&OK"
        Me.AcceptButton = Me.cmdOk
        Me.cmdOk.Size = New System.Drawing.Size(72, 25)
        Me.cmdOk.Location = New System.Drawing.Point(352, 313)
        Me.cmdOk.TabIndex = 2
        Me.cmdOk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.CausesValidation = True
        Me.cmdOk.Enabled = True
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.TabStop = True
        Me.cmdOk.Name = "cmdOk"
        Me.lstParameter2.Size = New System.Drawing.Size(125, 137)
        Me.lstParameter2.Location = New System.Drawing.Point(213, 176)
        Me.lstParameter2.TabIndex = 0
        Me.lstParameter2.Visible = False
        Me.lstParameter2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstParameter2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lstParameter2.BackColor = System.Drawing.SystemColors.Window
        Me.lstParameter2.CausesValidation = True
        Me.lstParameter2.Enabled = True
        Me.lstParameter2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstParameter2.IntegralHeight = True
        Me.lstParameter2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstParameter2.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.lstParameter2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstParameter2.Sorted = False
        Me.lstParameter2.TabStop = True
        Me.lstParameter2.MultiColumn = False
        Me.lstParameter2.Name = "lstParameter2"
        Me._Label1_2.Text = "Parameter &2"
        Me._Label1_2.Size = New System.Drawing.Size(133, 15)
        Me._Label1_2.Location = New System.Drawing.Point(213, 159)
        Me._Label1_2.TabIndex = 8
        Me._Label1_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_2.Enabled = True
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.UseMnemonic = True
        Me._Label1_2.Visible = True
        Me._Label1_2.AutoSize = False
        Me._Label1_2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_1.Text = "Parameter &1"
        Me._Label1_1.Size = New System.Drawing.Size(133, 15)
        Me._Label1_1.Location = New System.Drawing.Point(213, 16)
        Me._Label1_1.TabIndex = 7
        Me._Label1_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Enabled = True
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.UseMnemonic = True
        Me._Label1_1.Visible = True
        Me._Label1_1.AutoSize = False
        Me._Label1_1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_0.Text = "&Function"
        Me._Label1_0.Size = New System.Drawing.Size(133, 15)
        Me._Label1_0.Location = New System.Drawing.Point(8, 13)
        Me._Label1_0.TabIndex = 6
        Me._Label1_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_0.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.Enabled = True
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.UseMnemonic = True
        Me._Label1_0.Visible = True
        Me._Label1_0.AutoSize = False
        Me._Label1_0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._Label1_0.Name = "_Label1_0"
        Me.Controls.Add(lstMSParam2)
        Me.Controls.Add(lstMSParam1)
        Me.Controls.Add(txtParameter2)
        Me.Controls.Add(txtParameter1)
        Me.Controls.Add(lstParameter1)
        Me.Controls.Add(List1)
        Me.Controls.Add(cmdCancel)
        Me.Controls.Add(cmdOk)
        Me.Controls.Add(lstParameter2)
        Me.Controls.Add(_Label1_2)
        Me.Controls.Add(_Label1_1)
        Me.Controls.Add(_Label1_0)
        Me.Label1.SetIndex(_Label1_2, CType(2, Short))
        Me.Label1.SetIndex(_Label1_1, CType(1, Short))
        Me.Label1.SetIndex(_Label1_0, CType(0, Short))
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
#End Region
End Class
