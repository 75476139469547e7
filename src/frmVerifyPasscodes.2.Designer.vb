Partial Class frmVerifyPasscodes
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try 
					'For the start-up form, the first instance created is the default instance.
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
        AddHandler cmdCancel.Click, AddressOf cmdCancel_Click
        AddHandler cmdOK.Click, AddressOf cmdOK_Click
        AddHandler fa.KeyPressEdit, AddressOf fa_KeyPressEdit
        AddHandler fa.BeforeEdit, AddressOf fa_BeforeEdit
        AddHandler fa.AfterEdit, AddressOf fa_AfterEdit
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
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmVerifyPasscodes))
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip1.Active = True
        Me.lstMatch = New System.Windows.Forms.ListBox
        Me.lstUnusable = New System.Windows.Forms.ListBox
        Me.lstExisting = New System.Windows.Forms.ListBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.optPlZeroSsave = New System.Windows.Forms.RadioButton
        Me.optSave = New System.Windows.Forms.RadioButton
        Me.fa = New AxVSFlex7U.AxVSFlexGrid
        Me.Label2 = New System.Windows.Forms.Label
        Me.Shape2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Shape1 = New System.Windows.Forms.Label
        Me.lblCaption = New System.Windows.Forms.Label
        CType(Me.fa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BackColor = System.Drawing.SystemColors.Menu
        Me.Text = "WARNING! Duplicate / Unused Passcodes Present."
        Me.ClientSize = New System.Drawing.Size(671, 595)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.ControlBox = False
        Me.ForeColor = System.Drawing.Color.Yellow
        Me.MaximizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.Enabled = True
        Me.KeyPreview = False
        Me.MinimizeBox = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmVerifyPasscodes"
        Me.lstMatch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMatch.Size = New System.Drawing.Size(186, 202)
        Me.lstMatch.Location = New System.Drawing.Point(456, 58)
        Me.lstMatch.TabIndex = 9
        Me.lstMatch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lstMatch.BackColor = System.Drawing.SystemColors.Window
        Me.lstMatch.CausesValidation = True
        Me.lstMatch.Enabled = True
        Me.lstMatch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstMatch.IntegralHeight = True
        Me.lstMatch.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstMatch.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.lstMatch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstMatch.Sorted = False
        Me.lstMatch.TabStop = True
        Me.lstMatch.Visible = True
        Me.lstMatch.MultiColumn = False
        Me.lstMatch.Name = "lstMatch"
        Me.lstUnusable.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstUnusable.Size = New System.Drawing.Size(186, 189)
        Me.lstUnusable.Location = New System.Drawing.Point(456, 266)
        Me.lstUnusable.TabIndex = 8
        Me.lstUnusable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lstUnusable.BackColor = System.Drawing.SystemColors.Window
        Me.lstUnusable.CausesValidation = True
        Me.lstUnusable.Enabled = True
        Me.lstUnusable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstUnusable.IntegralHeight = True
        Me.lstUnusable.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstUnusable.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.lstUnusable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstUnusable.Sorted = False
        Me.lstUnusable.TabStop = True
        Me.lstUnusable.Visible = True
        Me.lstUnusable.MultiColumn = False
        Me.lstUnusable.Name = "lstUnusable"
        Me.lstExisting.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstExisting.Size = New System.Drawing.Size(186, 397)
        Me.lstExisting.Location = New System.Drawing.Point(256, 58)
        Me.lstExisting.TabIndex = 7
        Me.lstExisting.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lstExisting.BackColor = System.Drawing.SystemColors.Window
        Me.lstExisting.CausesValidation = True
        Me.lstExisting.Enabled = True
        Me.lstExisting.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstExisting.IntegralHeight = True
        Me.lstExisting.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstExisting.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.lstExisting.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstExisting.Sorted = False
        Me.lstExisting.TabStop = True
        Me.lstExisting.Visible = True
        Me.lstExisting.MultiColumn = False
        Me.lstExisting.Name = "lstExisting"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.Size = New System.Drawing.Size(89, 41)
        Me.cmdCancel.Location = New System.Drawing.Point(560, 544)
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
        Me.cmdOK.Size = New System.Drawing.Size(81, 41)
        Me.cmdOK.Location = New System.Drawing.Point(456, 544)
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
        Me.optPlZeroSsave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optPlZeroSsave.Text = "Disable passcode length and store the data in this account."
        Me.optPlZeroSsave.Size = New System.Drawing.Size(485, 29)
        Me.optPlZeroSsave.Location = New System.Drawing.Point(16, 520)
        Me.optPlZeroSsave.TabIndex = 1
        Me.optPlZeroSsave.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPlZeroSsave.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optPlZeroSsave.BackColor = System.Drawing.SystemColors.Control
        Me.optPlZeroSsave.CausesValidation = True
        Me.optPlZeroSsave.Enabled = True
        Me.optPlZeroSsave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPlZeroSsave.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPlZeroSsave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPlZeroSsave.Appearance = System.Windows.Forms.Appearance.Normal
        Me.optPlZeroSsave.TabStop = True
        Me.optPlZeroSsave.Checked = False
        Me.optPlZeroSsave.Visible = True
        Me.optPlZeroSsave.Name = "optPlZeroSsave"
        Me.optSave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optSave.Text = "Save corrected passcodes. "
        Me.optSave.Size = New System.Drawing.Size(489, 25)
        Me.optSave.Location = New System.Drawing.Point(16, 488)
        Me.optSave.TabIndex = 0
        Me.optSave.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSave.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optSave.BackColor = System.Drawing.SystemColors.Control
        Me.optSave.CausesValidation = True
        Me.optSave.Enabled = True
        Me.optSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSave.Appearance = System.Windows.Forms.Appearance.Normal
        Me.optSave.TabStop = True
        Me.optSave.Checked = False
        Me.optSave.Visible = True
        Me.optSave.Name = "optSave"
        fa.OcxState = CType(resources.GetObject("fa.OcxState"), System.Windows.Forms.AxHost.State)
        Me.fa.Size = New System.Drawing.Size(212, 396)
        Me.fa.Location = New System.Drawing.Point(16, 57)
        Me.fa.TabIndex = 10
        Me.fa.Name = "fa"
        Me.Label2.Text = "Duplicate/Duress Passcodes"
        Me.Label2.Size = New System.Drawing.Size(209, 25)
        Me.Label2.Location = New System.Drawing.Point(192, 568)
        Me.Label2.TabIndex = 5
        Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Enabled = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.UseMnemonic = True
        Me.Label2.Visible = True
        Me.Label2.AutoSize = False
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label2.Name = "Label2"
        Me.Shape2.BackColor = System.Drawing.Color.Red
        Me.Shape2.Size = New System.Drawing.Size(41, 17)
        Me.Shape2.Location = New System.Drawing.Point(160, 568)
        Me.Shape2.Visible = True
        Me.Shape2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape2.ForeColor = System.Drawing.Color.Black
        Me.Shape2.Text = "Shape2"
        Me.Shape2.Name = "Shape2"
        Me.Label1.Text = "Unusable Passcodes"
        Me.Label1.Size = New System.Drawing.Size(105, 25)
        Me.Label1.Location = New System.Drawing.Point(40, 568)
        Me.Label1.TabIndex = 4
        Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Enabled = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.UseMnemonic = True
        Me.Label1.Visible = True
        Me.Label1.AutoSize = False
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label1.Name = "Label1"
        Me.Shape1.BackColor = System.Drawing.Color.Red
        Me.Shape1.Size = New System.Drawing.Size(25, 17)
        Me.Shape1.Location = New System.Drawing.Point(16, 568)
        Me.Shape1.Visible = True
        Me.Shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape1.ForeColor = System.Drawing.Color.Black
        Me.Shape1.Text = "Shape1"
        Me.Shape1.Name = "Shape1"
        Me.lblCaption.Text = "The following passcodes have become unusable / duplicate due to a change in the p" & _
            "asscode length and require correction." & _
            "To correct invalid passcodes, double-click the passcode in question and enter a " & _
            "corrected value in that field." & _
            "The current passcode length is "
        Me.lblCaption.Size = New System.Drawing.Size(633, 49)
        Me.lblCaption.Location = New System.Drawing.Point(16, 8)
        Me.lblCaption.TabIndex = 3
        Me.lblCaption.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCaption.BackColor = System.Drawing.SystemColors.Control
        Me.lblCaption.Enabled = True
        Me.lblCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCaption.UseMnemonic = True
        Me.lblCaption.Visible = True
        Me.lblCaption.AutoSize = False
        Me.lblCaption.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblCaption.Name = "lblCaption"
        Me.Controls.Add(lstMatch)
        Me.Controls.Add(lstUnusable)
        Me.Controls.Add(lstExisting)
        Me.Controls.Add(cmdCancel)
        Me.Controls.Add(cmdOK)
        Me.Controls.Add(optPlZeroSsave)
        Me.Controls.Add(optSave)
        Me.Controls.Add(fa)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Shape2)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Shape1)
        Me.Controls.Add(lblCaption)
        CType(Me.fa, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
#End Region
End Class
