' Keeps one shared default instance of the form, created on demand by DefInstance or taken by the
' constructor when this form is the program's entry point. The constructor builds the controls,
' runs the initialize routine, then attaches the load, button, type-list and option handlers.
' OptEnableDisable switches options 1 to 4 on or off together.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Windows.Forms
Imports System.Drawing
Imports Microsoft.VisualBasic.Compatibility.VB6

#If UNDOCUMENTED_DLL_XREF Then
Imports RpsTLB
#End If

Partial Friend Class frmOnboardOutputs7400
    Inherits System.Windows.Forms.Form

    Private m_iStatus As Short
    Private m_iOutput As Short
	Private m_SecurityLevels As Collection

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		' Only the first instance becomes the default; later instances leave the shared field
		' alone.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' Any failure reading the entry point is swallowed, leaving no default set.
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
		AddHandler Me.Load, AddressOf frmOnboardOutputs7400_Load
		AddHandler cmdOK.Click, AddressOf cmdOK_Click
		AddHandler cmdCancel.Click, AddressOf cmdCancel_Click
		AddHandler cmbType.SelectedIndexChanged, AddressOf cmbType_SelectedIndexChanged
		AddHandler optOption.CheckedChanged, AddressOf optOption_CheckedChanged
	End Sub

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmOnboardOutputs7400
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmOnboardOutputs7400
        Get
            ' A disposed default is replaced, so a closed form is rebuilt on next access.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' The flag makes the constructor adopt this new instance as the default.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmOnboardOutputs7400()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmOnboardOutputs7400)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

	Private Sub OptEnableDisable(ByRef iOption As Short)
		' Zero disables options 1 to 4; any other value enables them, and option 0 is never
		' touched.
		If iOption = 0 Then
			optOption(1).Enabled = False
			optOption(2).Enabled = False
			optOption(3).Enabled = False
            optOption(4).Enabled = False
		Else
			optOption(1).Enabled = True
			optOption(2).Enabled = True
			optOption(3).Enabled = True
            optOption(4).Enabled = True
		End If
	End Sub
End Class
