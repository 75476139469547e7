Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class frmSkedFuncs9000
	Inherits System.Windows.Forms.Form
	
	'********************************************************************************************
	'* frmSkedFuncs9000
    '*                                                    Modified: 24 June 2010  fix for eFunction_DateTimeDwell
	'*
	'*      Does the first level form for selecting functions for the 9000.
	'*
	'*  Functions as a Setup Form.  When complete, sets a string value in the
	'*  Form's Tag property to identify the desired function.  The format for
	'*  the string is "Function = Parameter"
	'********************************************************************************************
	
	'Note: for this specific instance of Sked Functions, this code is designed to process function 2
	'      strings and descriptions from the function 1 list selections.  To do this, it tracks state
	'      within the function 1 list, with Sked Function <eFunction_AISignal> being a special case
	'      function.  When the PanelType is AlarmBus200 or ProtocolConverter, the user can select one
	'      function from the list for the particular value in function 1 string.
	'      
	'      This form overrides a lower level version (Level2) that should be used when only one list is
	'      displayed in the form.

#Region "Upgrade Support "

	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			' This is True only while DefInstance is building the form, so that instance becomes
			' the default.
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' GetExecutingAssembly.EntryPoint is Nothing when the assembly has no entry point,
				' so reading DeclaringType would throw; the empty Catch lets construction go on
				' without setting a default instance.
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
		' This runs after InitializeComponent, so the controls already exist when it does.
		Form_Initialize_Renamed()
		' Handlers are added here once per instance, so each event reaches its handler once.
		AddHandler Me.Load, AddressOf frmSkedFuncs9000_Load
		AddHandler Me.Closed, AddressOf frmSkedFuncs9000_Closed
		AddHandler lstMSParam2.Leave, AddressOf lstMSParam2_Leave
		AddHandler lstMSParam1.Leave, AddressOf lstMSParam1_Leave
		AddHandler txtParameter2.Leave, AddressOf txtParameter2_Leave
		AddHandler txtParameter1.KeyDown, AddressOf txtParameter1_KeyDown
		AddHandler txtParameter1.Leave, AddressOf txtParameter1_Leave
		AddHandler lstParameter1.SelectedIndexChanged, AddressOf lstParameter1_SelectedIndexChanged
		AddHandler List1.SelectedIndexChanged, AddressOf List1_SelectedIndexChanged
		AddHandler cmdCancel.Click, AddressOf cmdCancel_Click
		AddHandler cmdOk.Click, AddressOf cmdOK_Click
		AddHandler lstParameter2.SelectedIndexChanged, AddressOf lstParameter2_SelectedIndexChanged
	End Sub

	Public Shared Property DefInstance() As frmSkedFuncs9000
		Get
			' A disposed default form is replaced by a new one, so no state from the old form
			' carries over.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' The flag is raised only around the New call so that the constructor takes the
				' branch that registers itself.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmSkedFuncs9000()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmSkedFuncs9000)
			' Setting Nothing makes the next Get build a fresh form.
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region

    Private Structure PrivateList
        Dim ItemData As Integer  'Value of parameter1 in Function 1
        Dim ListItem As String  'Text to go into function 1 list
        Dim Parameter1 As Integer     'Holds the first value of attribute
        Dim Parameter2 As Integer     'Holds the second value of attribute
        Dim Ranges As clsRanges       'Provides range checking on parameter
        Dim Ranges2 As clsRanges       'Provides range checking on parameter for the Function
        Dim List As clsListItems
        Dim List2 As clsListItems     'Provides list enumeration
        Dim StepValue As Short        'Holds the value to step parameter in increments
        Dim Description As String     'Provides the Full Description of the command and it's parameter
        ''' <summary>
        ''' These fields hold references to the form's controls, so copying a PrivateList shares the
        ''' same controls rather than duplicating them.
        ''' </summary>
        Dim Parameter1Control_CheckedListBox As System.Windows.Forms.CheckedListBox
        Dim Parameter1Control_TextBox As System.Windows.Forms.TextBox
        Dim Parameter2Control_CheckedListBox As System.Windows.Forms.CheckedListBox
        Dim Parameter2Control_TextBox As System.Windows.Forms.TextBox
        Dim Parameter1Visible As Boolean
        Dim Parameter2Visible As Boolean
        Dim ParameterType As Short
        Dim Enabled_Renamed As Boolean ' Holds if this option is Enabled in the List
        Dim Parameter1Title As String   'Holds the Title for Parameter1
        Dim Parameter2Title As String   'Holds the Title for Parameter2
    End Structure

End Class
