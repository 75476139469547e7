Partial Class frmVerifyPasscodes
    Inherits System.Windows.Forms.Form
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
	End Sub
    'Windows Forms creates a list of components.  List them here.
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
    'Required by the Windows Form Designer
    'May be modified in the Windows form designer.
    'Do not modify in the Code editor.

	Public WithEvents lstMatch As System.Windows.Forms.ListBox
    Public WithEvents lstUnusable As System.Windows.Forms.ListBox
    Public WithEvents lstExisting As System.Windows.Forms.ListBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents optPlZeroSsave As System.Windows.Forms.RadioButton
	Public WithEvents optSave As System.Windows.Forms.RadioButton
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Shape2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Shape1 As System.Windows.Forms.Label
    Public WithEvents fa As AxVSFlex8U.AxVSFlexGrid
    Public WithEvents lblCaption As System.Windows.Forms.Label
    Private Shared m_vb6FormDefInstance As frmVerifyPasscodes
    Private Shared m_InitializingDefInstance As Boolean
    'Added this method to support Get/Let/Set on default instance variables 
    Public Shared Property DefInstance() As frmVerifyPasscodes
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmVerifyPasscodes
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmVerifyPasscodes)
            m_vb6FormDefInstance = Value
        End Set
    End Property
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVerifyPasscodes))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lstMatch = New System.Windows.Forms.ListBox()
        Me.lstUnusable = New System.Windows.Forms.ListBox()
        Me.lstExisting = New System.Windows.Forms.ListBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.optPlZeroSsave = New System.Windows.Forms.RadioButton()
        Me.optSave = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Shape2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Shape1 = New System.Windows.Forms.Label()
        Me.lblCaption = New System.Windows.Forms.Label()
        Me.fa = New AxVSFlex8U.AxVSFlexGrid()
        CType(Me.fa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstMatch
        '
        Me.lstMatch.BackColor = System.Drawing.SystemColors.Window
        Me.lstMatch.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstMatch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMatch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstMatch.ItemHeight = 14
        Me.lstMatch.Location = New System.Drawing.Point(456, 58)
        Me.lstMatch.Name = "lstMatch"
        Me.lstMatch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstMatch.Size = New System.Drawing.Size(186, 200)
        Me.lstMatch.TabIndex = 9
        '
        'lstUnusable
        '
        Me.lstUnusable.BackColor = System.Drawing.SystemColors.Window
        Me.lstUnusable.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstUnusable.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstUnusable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstUnusable.ItemHeight = 14
        Me.lstUnusable.Location = New System.Drawing.Point(456, 266)
        Me.lstUnusable.Name = "lstUnusable"
        Me.lstUnusable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstUnusable.Size = New System.Drawing.Size(186, 186)
        Me.lstUnusable.TabIndex = 8
        '
        'lstExisting
        '
        Me.lstExisting.BackColor = System.Drawing.SystemColors.Window
        Me.lstExisting.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstExisting.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstExisting.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstExisting.ItemHeight = 14
        Me.lstExisting.Location = New System.Drawing.Point(256, 58)
        Me.lstExisting.Name = "lstExisting"
        Me.lstExisting.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstExisting.Size = New System.Drawing.Size(186, 396)
        Me.lstExisting.TabIndex = 7
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(560, 544)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(89, 41)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(456, 544)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(81, 41)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "&OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'optPlZeroSsave
        '
        Me.optPlZeroSsave.BackColor = System.Drawing.SystemColors.Control
        Me.optPlZeroSsave.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPlZeroSsave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPlZeroSsave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPlZeroSsave.Location = New System.Drawing.Point(16, 520)
        Me.optPlZeroSsave.Name = "optPlZeroSsave"
        Me.optPlZeroSsave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPlZeroSsave.Size = New System.Drawing.Size(485, 29)
        Me.optPlZeroSsave.TabIndex = 1
        Me.optPlZeroSsave.TabStop = True
        Me.optPlZeroSsave.Text = "Disable passcode length and store the data in this account."
        Me.optPlZeroSsave.UseVisualStyleBackColor = False
        '
        'optSave
        '
        Me.optSave.BackColor = System.Drawing.SystemColors.Control
        Me.optSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSave.Location = New System.Drawing.Point(16, 488)
        Me.optSave.Name = "optSave"
        Me.optSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSave.Size = New System.Drawing.Size(489, 25)
        Me.optSave.TabIndex = 0
        Me.optSave.TabStop = True
        Me.optSave.Text = "Save corrected passcodes. "
        Me.optSave.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(192, 568)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(209, 25)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Duplicate/Duress Passcodes"
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.Red
        Me.Shape2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape2.ForeColor = System.Drawing.Color.Black
        Me.Shape2.Location = New System.Drawing.Point(160, 568)
        Me.Shape2.Name = "Shape2"
        Me.Shape2.Size = New System.Drawing.Size(41, 17)
        Me.Shape2.TabIndex = 11
        Me.Shape2.Text = "Shape2"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(40, 568)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(105, 25)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Unusable Passcodes"
        '
        'Shape1
        '
        Me.Shape1.BackColor = System.Drawing.Color.Red
        Me.Shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape1.ForeColor = System.Drawing.Color.Black
        Me.Shape1.Location = New System.Drawing.Point(16, 568)
        Me.Shape1.Name = "Shape1"
        Me.Shape1.Size = New System.Drawing.Size(25, 17)
        Me.Shape1.TabIndex = 12
        Me.Shape1.Text = "Shape1"
        '
        'lblCaption
        '
        Me.lblCaption.BackColor = System.Drawing.SystemColors.Control
        Me.lblCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCaption.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCaption.Location = New System.Drawing.Point(16, 8)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCaption.Size = New System.Drawing.Size(633, 49)
        Me.lblCaption.TabIndex = 3
        Me.lblCaption.Text = resources.GetString("lblCaption.Text")
        '
        'fa
        '
        Me.fa.DataSource = Nothing
        Me.fa.Location = New System.Drawing.Point(16, 57)
        Me.fa.Name = "fa"
        Me.fa.OcxState = CType(resources.GetObject("fa.OcxState"), System.Windows.Forms.AxHost.State)
        Me.fa.Size = New System.Drawing.Size(212, 396)
        Me.fa.TabIndex = 10
        '
        'frmVerifyPasscodes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Menu
        Me.ClientSize = New System.Drawing.Size(671, 595)
        Me.ControlBox = False
        Me.Controls.Add(Me.fa)
        Me.Controls.Add(Me.lstMatch)
        Me.Controls.Add(Me.lstUnusable)
        Me.Controls.Add(Me.lstExisting)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.optPlZeroSsave)
        Me.Controls.Add(Me.optSave)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Shape2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Shape1)
        Me.Controls.Add(Me.lblCaption)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Yellow
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.Name = "frmVerifyPasscodes"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "WARNING! Duplicate / Unused Passcodes Present."
        CType(Me.fa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
