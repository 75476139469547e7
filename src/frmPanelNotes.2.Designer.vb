Partial Friend Class frmPanelNotes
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

    'Required by the Windows Form Designer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPanelNotes))
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ToolTip1.Active = True
        Me.cmdAddNote = New System.Windows.Forms.Button
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.cmdDateTime = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.txtPanelNotes = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Text = "View Notes"
        Me.ClientSize = New System.Drawing.Size(459, 427)
        Me.Location = New System.Drawing.Point(281, 150)
        Me.ControlBox = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Font = New System.Drawing.Font("Arial", CType(8, Single), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Enabled = True
        Me.KeyPreview = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmPanelNotes"
        Me.cmdAddNote.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdAddNote.Text = "&Add Note"
        Me.cmdAddNote.Size = New System.Drawing.Size(113, 25)
        Me.cmdAddNote.Location = New System.Drawing.Point(336, 32)
        Me.cmdAddNote.TabIndex = 5
        Me.cmdAddNote.Font = New System.Drawing.Font("Arial", CType(8, Single), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddNote.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddNote.CausesValidation = True
        Me.cmdAddNote.Enabled = True
        Me.cmdAddNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddNote.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddNote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddNote.TabStop = True
        Me.cmdAddNote.Name = "cmdAddNote"
        Me.txtNote.AutoSize = False
        Me.txtNote.Size = New System.Drawing.Size(305, 49)
        Me.txtNote.Location = New System.Drawing.Point(16, 40)
        Me.txtNote.MaxLength = 15500
        Me.txtNote.Multiline = True
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNote.TabIndex = 4
        Me.txtNote.Font = New System.Drawing.Font("Arial", CType(8, Single), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNote.AcceptsReturn = True
        Me.txtNote.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtNote.BackColor = System.Drawing.SystemColors.Window
        Me.txtNote.CausesValidation = True
        Me.txtNote.Enabled = True
        Me.txtNote.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNote.HideSelection = True
        Me.txtNote.ReadOnly = False
        Me.txtNote.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNote.TabStop = True
        Me.txtNote.Visible = True
        Me.txtNote.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtNote.Name = "txtNote"
        Me.cmdDateTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdDateTime.Text = "&Date/Time"
        Me.cmdDateTime.Size = New System.Drawing.Size(113, 25)
        Me.cmdDateTime.Location = New System.Drawing.Point(336, 64)
        Me.cmdDateTime.TabIndex = 3
        Me.cmdDateTime.Font = New System.Drawing.Font("Arial", CType(8, Single), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDateTime.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDateTime.CausesValidation = True
        Me.cmdDateTime.Enabled = True
        Me.cmdDateTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDateTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDateTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDateTime.TabStop = True
        Me.cmdDateTime.Name = "cmdDateTime"
        Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdOK.Text = "&OK"
        Me.AcceptButton = Me.cmdOK
        Me.cmdOK.Size = New System.Drawing.Size(89, 25)
        Me.cmdOK.Location = New System.Drawing.Point(236, 388)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Font = New System.Drawing.Font("Arial", CType(8, Single), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.cmdCancel.Size = New System.Drawing.Size(89, 25)
        Me.cmdCancel.Location = New System.Drawing.Point(332, 388)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", CType(8, Single), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.CausesValidation = True
        Me.cmdCancel.Enabled = True
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.TabStop = True
        Me.cmdCancel.Name = "cmdCancel"
        Me.txtPanelNotes.AutoSize = False
        Me.txtPanelNotes.Size = New System.Drawing.Size(405, 253)
        Me.txtPanelNotes.Location = New System.Drawing.Point(16, 128)
        Me.txtPanelNotes.MaxLength = 15500
        Me.txtPanelNotes.Multiline = True
        Me.txtPanelNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPanelNotes.TabIndex = 0
        Me.txtPanelNotes.Font = New System.Drawing.Font("Arial", CType(8, Single), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPanelNotes.AcceptsReturn = True
        Me.txtPanelNotes.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtPanelNotes.BackColor = System.Drawing.SystemColors.Window
        Me.txtPanelNotes.CausesValidation = True
        Me.txtPanelNotes.Enabled = True
        Me.txtPanelNotes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPanelNotes.HideSelection = True
        Me.txtPanelNotes.ReadOnly = False
        Me.txtPanelNotes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPanelNotes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPanelNotes.TabStop = True
        Me.txtPanelNotes.Visible = True
        Me.txtPanelNotes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtPanelNotes.Name = "txtPanelNotes"
        Me.Label2.Text = "&Notes"
        Me.Label2.Size = New System.Drawing.Size(153, 13)
        Me.Label2.Location = New System.Drawing.Point(16, 108)
        Me.Label2.TabIndex = 7
        Me.Label2.Font = New System.Drawing.Font("Arial", CType(8, Single), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.Label1.Text = "Add Note &Text"
        Me.Label1.Size = New System.Drawing.Size(153, 17)
        Me.Label1.Location = New System.Drawing.Point(16, 20)
        Me.Label1.TabIndex = 6
        Me.Label1.Font = New System.Drawing.Font("Arial", CType(8, Single), System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.Controls.Add(cmdAddNote)
        Me.Controls.Add(txtNote)
        Me.Controls.Add(cmdDateTime)
        Me.Controls.Add(cmdOK)
        Me.Controls.Add(cmdCancel)
        Me.Controls.Add(txtPanelNotes)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Label1)
    End Sub
End Class
