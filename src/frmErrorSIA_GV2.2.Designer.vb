Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmErrorSIA_GV2
#Region "Windows Form Designer generated code "
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmErrorSIA_GV2))
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ToolTip1.Active = True
        Me.btnCancel = New System.Windows.Forms.Button
        Me.OptAccept = New System.Windows.Forms.RadioButton
        Me.OptIgnore = New System.Windows.Forms.RadioButton
        Me.btnAcceptChanges = New System.Windows.Forms.Button
        Me.grpErrorDetails = New System.Windows.Forms.GroupBox
        Me.VSFlexGrid = New AxVSFlex7U.AxVSFlexGrid
        Me.lblUserWarning = New System.Windows.Forms.Label
        CType(Me.VSFlexGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'btnCancel
        '
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CancelButton = Me.btnCancel
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.Size = New System.Drawing.Size(89, 25)
        Me.btnCancel.Location = New System.Drawing.Point(688, 392)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.CausesValidation = True
        Me.btnCancel.Enabled = True
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.TabStop = True
        Me.btnCancel.Name = "btnCancel"
        '
        'OptAccept
        '
        Me.OptAccept.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OptAccept.Text = "Leave the SIA CP-01 Verification Parameter to Yes and store the data in the Desi" & _
            "red Value field in this account."
        Me.OptAccept.Size = New System.Drawing.Size(657, 17)
        Me.OptAccept.Location = New System.Drawing.Point(8, 392)
        Me.OptAccept.TabIndex = 3
        Me.OptAccept.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptAccept.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OptAccept.BackColor = System.Drawing.SystemColors.Control
        Me.OptAccept.CausesValidation = True
        Me.OptAccept.Enabled = True
        Me.OptAccept.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptAccept.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptAccept.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptAccept.Appearance = System.Windows.Forms.Appearance.Normal
        Me.OptAccept.TabStop = True
        Me.OptAccept.Checked = False
        Me.OptAccept.Visible = True
        Me.OptAccept.Name = "OptAccept"
        '
        'OptIgnore
        '
        Me.OptIgnore.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OptIgnore.Text = "Set the SIA CP-01 Verification Parameter to No and store the existing data in thi" & _
            "s account"
        Me.OptIgnore.Size = New System.Drawing.Size(657, 17)
        Me.OptIgnore.Location = New System.Drawing.Point(8, 352)
        Me.OptIgnore.TabIndex = 2
        Me.OptIgnore.Checked = True
        Me.OptIgnore.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptIgnore.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OptIgnore.BackColor = System.Drawing.SystemColors.Control
        Me.OptIgnore.CausesValidation = True
        Me.OptIgnore.Enabled = True
        Me.OptIgnore.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptIgnore.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptIgnore.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptIgnore.Appearance = System.Windows.Forms.Appearance.Normal
        Me.OptIgnore.TabStop = True
        Me.OptIgnore.Visible = True
        Me.OptIgnore.Name = "OptIgnore"
        '
        'btnAcceptChanges
        '
        Me.btnAcceptChanges.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnAcceptChanges.Text = "Finish"
        Me.btnAcceptChanges.Size = New System.Drawing.Size(89, 25)
        Me.btnAcceptChanges.Location = New System.Drawing.Point(688, 360)
        Me.btnAcceptChanges.TabIndex = 1
        Me.btnAcceptChanges.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAcceptChanges.BackColor = System.Drawing.SystemColors.Control
        Me.btnAcceptChanges.CausesValidation = True
        Me.btnAcceptChanges.Enabled = True
        Me.btnAcceptChanges.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAcceptChanges.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAcceptChanges.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAcceptChanges.TabStop = True
        Me.btnAcceptChanges.Name = "btnAcceptChanges"
        '
        'grpErrorDetails
        '
        Me.grpErrorDetails.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.grpErrorDetails.Text = "Error Details"
        Me.grpErrorDetails.Size = New System.Drawing.Size(769, 305)
        Me.grpErrorDetails.Location = New System.Drawing.Point(8, 32)
        Me.grpErrorDetails.TabIndex = 0
        Me.grpErrorDetails.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpErrorDetails.Enabled = True
        Me.grpErrorDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpErrorDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpErrorDetails.Visible = True
        Me.grpErrorDetails.Name = "grpErrorDetails"
        '
        'VSFlexGrid
        '
        Me.VSFlexGrid.OcxState = CType(resources.GetObject("VSFlexGrid.OcxState"), System.Windows.Forms.AxHost.State)
        Me.VSFlexGrid.Size = New System.Drawing.Size(745, 273)
        Me.VSFlexGrid.Location = New System.Drawing.Point(8, 24)
        Me.VSFlexGrid.TabIndex = 5
        Me.VSFlexGrid.Name = "VSFlexGrid"
        '
        'lblUserWarning
        '
        Me.lblUserWarning.Text = "The configuration of the following parameters is not SIA compliant. Change the fo" & _
            "llowing parameters to values within the SIA compliance range."
        Me.lblUserWarning.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.lblUserWarning.Size = New System.Drawing.Size(769, 25)
        Me.lblUserWarning.Location = New System.Drawing.Point(8, 8)
        Me.lblUserWarning.TabIndex = 4
        Me.lblUserWarning.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserWarning.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUserWarning.BackColor = System.Drawing.SystemColors.Control
        Me.lblUserWarning.Enabled = True
        Me.lblUserWarning.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUserWarning.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUserWarning.UseMnemonic = True
        Me.lblUserWarning.Visible = True
        Me.lblUserWarning.AutoSize = False
        Me.lblUserWarning.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblUserWarning.Name = "lblUserWarning"
        '
        'frmErrorSIA_GV2
        '
        Me.ClientSize = New System.Drawing.Size(787, 424)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Text = "ERROR IN SIA CP-01 COMPLIANCE"
        Me.ControlBox = False
        Me.Icon = CType(resources.GetObject("frmErrorSIA_GV2.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.Enabled = True
        Me.KeyPreview = False
        Me.MinimizeBox = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmErrorSIA_GV2"
        Me.Controls.Add(btnCancel)
        Me.Controls.Add(OptAccept)
        Me.Controls.Add(OptIgnore)
        Me.Controls.Add(btnAcceptChanges)
        Me.Controls.Add(grpErrorDetails)
        Me.Controls.Add(lblUserWarning)
        Me.grpErrorDetails.Controls.Add(VSFlexGrid)
        CType(Me.VSFlexGrid, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
#End Region 
End Class
