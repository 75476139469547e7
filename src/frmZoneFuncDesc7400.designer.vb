Partial Class frmZoneFuncDesc7400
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
    Public WithEvents ChkAlarmVerified As System.Windows.Forms.CheckBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmbZoneFunc As System.Windows.Forms.ComboBox
    Public WithEvents lblZoneFuncDesc As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmZoneFuncDesc7400))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ToolTip1.Active = True
        Me.ChkAlarmVerified = New System.Windows.Forms.CheckBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmbZoneFunc = New System.Windows.Forms.ComboBox()
        Me.lblZoneFuncDesc = New System.Windows.Forms.Label()
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Text = "Zone Functions Description"
        Me.ClientSize = New System.Drawing.Size(622, 132)
        Me.Location = New System.Drawing.Point(167, 191)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmZoneFuncDesc7400"
        Me.ChkAlarmVerified.Text = "Alarm Verification"
        Me.ChkAlarmVerified.Size = New System.Drawing.Size(105, 25)
        Me.ChkAlarmVerified.Location = New System.Drawing.Point(8, 88)
        Me.ChkAlarmVerified.TabIndex = 4
        Me.ChkAlarmVerified.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAlarmVerified.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ChkAlarmVerified.BackColor = System.Drawing.SystemColors.Control
        Me.ChkAlarmVerified.CausesValidation = True
        Me.ChkAlarmVerified.Enabled = True
        Me.ChkAlarmVerified.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkAlarmVerified.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkAlarmVerified.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkAlarmVerified.Appearance = System.Windows.Forms.Appearance.Normal
        Me.ChkAlarmVerified.TabStop = True
        Me.ChkAlarmVerified.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.ChkAlarmVerified.Visible = True
        Me.ChkAlarmVerified.Name = "ChkAlarmVerified"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 27)
        Me.cmdCancel.Location = New System.Drawing.Point(504, 96)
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
        Me.cmdOK.Size = New System.Drawing.Size(80, 27)
        Me.cmdOK.Location = New System.Drawing.Point(384, 96)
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
        Me.cmbZoneFunc.Size = New System.Drawing.Size(603, 21)
        Me.cmbZoneFunc.Location = New System.Drawing.Point(8, 32)
        Me.cmbZoneFunc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbZoneFunc.TabIndex = 0
        Me.cmbZoneFunc.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbZoneFunc.BackColor = System.Drawing.SystemColors.Window
        Me.cmbZoneFunc.CausesValidation = True
        Me.cmbZoneFunc.Enabled = True
        Me.cmbZoneFunc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbZoneFunc.IntegralHeight = True
        Me.cmbZoneFunc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbZoneFunc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbZoneFunc.Sorted = False
        Me.cmbZoneFunc.TabStop = True
        Me.cmbZoneFunc.Visible = True
        Me.cmbZoneFunc.Name = "cmbZoneFunc"
        Me.lblZoneFuncDesc.Text = "Zone Function"
        Me.lblZoneFuncDesc.Size = New System.Drawing.Size(133, 21)
        Me.lblZoneFuncDesc.Location = New System.Drawing.Point(8, 8)
        Me.lblZoneFuncDesc.TabIndex = 1
        Me.lblZoneFuncDesc.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZoneFuncDesc.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblZoneFuncDesc.BackColor = System.Drawing.SystemColors.Control
        Me.lblZoneFuncDesc.Enabled = True
        Me.lblZoneFuncDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblZoneFuncDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZoneFuncDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZoneFuncDesc.UseMnemonic = True
        Me.lblZoneFuncDesc.Visible = True
        Me.lblZoneFuncDesc.AutoSize = False
        Me.lblZoneFuncDesc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblZoneFuncDesc.Name = "lblZoneFuncDesc"
        Me.Controls.Add(ChkAlarmVerified)
        Me.Controls.Add(cmdCancel)
        Me.Controls.Add(cmdOK)
        Me.Controls.Add(cmbZoneFunc)
        Me.Controls.Add(lblZoneFuncDesc)
    End Sub
#End Region 
End Class
