Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class frmSkedFuncs8112
	Inherits System.Windows.Forms.Form
	
	Private Shared m_vb6FormDefInstance As frmSkedFuncs8112
	Private Shared m_InitializingDefInstance As Boolean
	
	Private m_iStatus As Short 'private variable to store the current status of the form
	
	Private m_PanelType As modPanelTypes.ePanelType 'current selected panel type
	
	Private m_iSkedType As Short 'type of schedule
	Private m_iSkedDOW As Short 'day of the week of the schedule
	Private m_sSkedDate As String 'date of the schedule
	''' <summary>
	''' The caller supplies this value and reads it back through SkedSetting.
	''' </summary>
	Private m_vSkedData As Object 'specific setting of the schedule
	
	Private m_SecurityLevels As Collection
	
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' EntryPoint is Nothing in an assembly without one. The empty Catch lets
				' construction go on, and this form is then not made the default instance.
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
		' Handlers are attached only after InitializeComponent and Form_Initialize_Renamed, so
		' control changes made there call none of these handlers.
		AddHandler Me.Load, AddressOf frmSkedFuncs8112_Load
		AddHandler cmbSkedCode.TextChanged, AddressOf cmbSkedCode_TextChanged
		AddHandler txtHour.Leave, AddressOf txtHour_Leave
		AddHandler txtHour.KeyPress, AddressOf txtHour_KeyPress
		AddHandler txtHour.Enter, AddressOf txtHour_Enter
		AddHandler txtMinute.Leave, AddressOf txtMinute_Leave
		AddHandler txtMinute.KeyPress, AddressOf txtMinute_KeyPress
		AddHandler txtMinute.Enter, AddressOf txtMinute_Enter
		AddHandler udTime.DownClick, AddressOf udTime_DownClick
		AddHandler udTime.UpClick, AddressOf udTime_UpClick
		AddHandler cmbMonth.SelectedIndexChanged, AddressOf cmbMonth_SelectedIndexChanged
		AddHandler cmbDay.Enter, AddressOf cmbDay_Enter
		AddHandler cmdCancel.Click, AddressOf cmdCancel_Click
		AddHandler cmdOK.Click, AddressOf cmdOK_Click
		AddHandler optDisabled.CheckedChanged, AddressOf optDisabled_CheckedChanged
		AddHandler optDOW.CheckedChanged, AddressOf optDOW_CheckedChanged
		AddHandler optDate.CheckedChanged, AddressOf optDate_CheckedChanged
		AddHandler chkDOW.CheckStateChanged, AddressOf chkDOW_CheckStateChanged
	End Sub
	
	Public Shared Property DefInstance() As frmSkedFuncs8112
		Get
			' A disposed default instance is replaced with a new one, so callers never get back a
			' closed form.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' The flag makes the constructor register the new form as the default instance
				' while its own constructor is still running.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmSkedFuncs8112()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmSkedFuncs8112)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	' property to assign the schedule type
	WriteOnly Property SkedType() As Short
		Set(ByVal Value As Short)
			m_iSkedType = Value
		End Set
	End Property
	
	'  property to assign the schedule day of the week
	WriteOnly Property SkedDOW() As Short
		Set(ByVal Value As Short)
			m_iSkedDOW = Value
		End Set
	End Property
	
	'  property to assign the schedule date
	WriteOnly Property SkedDate() As String
		Set(ByVal Value As String)
			m_sSkedDate = Value
		End Set
	End Property
	
	'  property to assign the specific setting of the sked
	Property SkedSetting() As Object
		Get
			SkedSetting = m_vSkedData
		End Get
		Set(ByVal Value As Object)
			m_vSkedData = Value
		End Set
	End Property
	
	
End Class
