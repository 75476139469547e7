Partial Class frmErrorSIA_GV2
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
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmErrorSIA_GV2))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.btnCancel = New System.Windows.Forms.Button
        Me.OptAccept = New System.Windows.Forms.RadioButton
        Me.OptIgnore = New System.Windows.Forms.RadioButton
        Me.btnAcceptChanges = New System.Windows.Forms.Button
        Me.grpErrorDetails = New System.Windows.Forms.GroupBox
        Me.VSFlexGrid = New AxVSFlex8U.AxVSFlexGrid
        Me.lblUserWarning = New System.Windows.Forms.Label
        Me.grpErrorDetails.SuspendLayout()
        CType(Me.VSFlexGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(688, 392)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(89, 25)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'OptAccept
        '
        Me.OptAccept.BackColor = System.Drawing.SystemColors.Control
        Me.OptAccept.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptAccept.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptAccept.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptAccept.Location = New System.Drawing.Point(8, 392)
        Me.OptAccept.Name = "OptAccept"
        Me.OptAccept.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptAccept.Size = New System.Drawing.Size(657, 17)
        Me.OptAccept.TabIndex = 3
        Me.OptAccept.TabStop = True
        Me.OptAccept.Text = "Leave the SIA CP-01 Verification Parameter to Yes and store the data in the Desir" & _
            "ed Value field in this account."
        Me.OptAccept.UseVisualStyleBackColor = False
        '
        'OptIgnore
        '
        Me.OptIgnore.BackColor = System.Drawing.SystemColors.Control
        Me.OptIgnore.Checked = True
        Me.OptIgnore.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptIgnore.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptIgnore.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptIgnore.Location = New System.Drawing.Point(8, 352)
        Me.OptIgnore.Name = "OptIgnore"
        Me.OptIgnore.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptIgnore.Size = New System.Drawing.Size(657, 17)
        Me.OptIgnore.TabIndex = 2
        Me.OptIgnore.TabStop = True
        Me.OptIgnore.Text = "Set the SIA CP-01 Verification Parameter to No and store the existing data in this" & _
            " account"
        Me.OptIgnore.UseVisualStyleBackColor = False
        '
        'btnAcceptChanges
        '
        Me.btnAcceptChanges.BackColor = System.Drawing.SystemColors.Control
        Me.btnAcceptChanges.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAcceptChanges.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAcceptChanges.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAcceptChanges.Location = New System.Drawing.Point(688, 360)
        Me.btnAcceptChanges.Name = "btnAcceptChanges"
        Me.btnAcceptChanges.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAcceptChanges.Size = New System.Drawing.Size(89, 25)
        Me.btnAcceptChanges.TabIndex = 1
        Me.btnAcceptChanges.Text = "Finish"
        Me.btnAcceptChanges.UseVisualStyleBackColor = False
        '
        'grpErrorDetails
        '
        Me.grpErrorDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grpErrorDetails.Controls.Add(Me.VSFlexGrid)
        Me.grpErrorDetails.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpErrorDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpErrorDetails.Location = New System.Drawing.Point(8, 32)
        Me.grpErrorDetails.Name = "grpErrorDetails"
        Me.grpErrorDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpErrorDetails.Size = New System.Drawing.Size(769, 305)
        Me.grpErrorDetails.TabIndex = 0
        Me.grpErrorDetails.TabStop = False
        Me.grpErrorDetails.Text = "Error Details"
        '
        'VSFlexGrid
        '
        Me.VSFlexGrid.DataSource = Nothing
        Me.VSFlexGrid.Location = New System.Drawing.Point(8, 24)
        Me.VSFlexGrid.Name = "VSFlexGrid"
        Me.VSFlexGrid.OcxState = CType(resources.GetObject("VSFlexGrid.OcxState"), System.Windows.Forms.AxHost.State)
        Me.VSFlexGrid.Size = New System.Drawing.Size(745, 273)
        Me.VSFlexGrid.TabIndex = 5
        '
        'lblUserWarning
        '
        Me.lblUserWarning.BackColor = System.Drawing.SystemColors.Control
        Me.lblUserWarning.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUserWarning.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserWarning.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblUserWarning.Location = New System.Drawing.Point(8, 8)
        Me.lblUserWarning.Name = "lblUserWarning"
        Me.lblUserWarning.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUserWarning.Size = New System.Drawing.Size(769, 25)
        Me.lblUserWarning.TabIndex = 4
        Me.lblUserWarning.Text = "The configuration of the following parameters is not SIA compliant. Change the f" & _
            "ollowing parameters to values within the SIA compliance range."
        '
        'frmErrorSIA_GV2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnCancel
        ' Setting CancelButton gives the button DialogResult Cancel, which would close the form
        ' even when btnCancel_Click keeps it open.
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.None
        Me.ClientSize = New System.Drawing.Size(787, 424)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.OptAccept)
        Me.Controls.Add(Me.OptIgnore)
        Me.Controls.Add(Me.btnAcceptChanges)
        Me.Controls.Add(Me.grpErrorDetails)
        Me.Controls.Add(Me.lblUserWarning)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.Name = "frmErrorSIA_GV2"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ERROR IN SIA CP-01 COMPLIANCE"
        Me.grpErrorDetails.ResumeLayout(False)
        CType(Me.VSFlexGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
		Public ToolTip1 As System.Windows.Forms.ToolTip
		Public WithEvents btnCancel As System.Windows.Forms.Button
		Public WithEvents OptAccept As System.Windows.Forms.RadioButton
		Public WithEvents OptIgnore As System.Windows.Forms.RadioButton
		Public WithEvents btnAcceptChanges As System.Windows.Forms.Button
		Public WithEvents grpErrorDetails As System.Windows.Forms.GroupBox
		Friend WithEvents VSFlexGrid As AxVSFlex8U.AxVSFlexGrid
		Public WithEvents lblUserWarning As System.Windows.Forms.Label
#End Region 
End Class
