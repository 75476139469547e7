Option Strict Off
Option Explicit On

Partial Friend Class frmSkedFuncsB1
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		' Only the first instance can become the default; later ones leave it unchanged.
		If m_vb6FormDefInstance Is Nothing Then
			' DefInstance sets this flag while it constructs, so that instance becomes the
			' default.
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' EntryPoint is Nothing when this assembly is a library; the resulting exception
				' is swallowed.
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
        ' Called after InitializeComponent, so the designer controls already exist.
        Form_Initialize_Renamed()
    End Sub
#End Region 
#Region "Upgrade Support "
	Public Shared Property DefInstance() As frmSkedFuncsB1
		Get
			' A disposed default is replaced, so a closed form is rebuilt on next access.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmSkedFuncsB1
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmSkedFuncsB1)
			' Assigning Nothing makes the next Get create a new instance.
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
    ''' <summary>
    ''' One MasterList entry: a function and how its two parameters are entered.
    ''' </summary>
    Private Structure PrivateList
        Dim ItemData As Integer
        Dim ListItem As String
        Dim Parameter1 As Integer
        Dim Parameter2 As Integer
        Dim Ranges As clsRanges
        Dim Ranges2 As clsRanges
        Dim List As clsListItems
        Dim List2 As clsListItems
        Dim StepValue As Short
        Dim Description As String
        Dim Parameter1Control_CheckedListBox As System.Windows.Forms.CheckedListBox
        Dim Parameter1Control_TextBox As System.Windows.Forms.TextBox
        Dim Parameter2Control_CheckedListBox As System.Windows.Forms.CheckedListBox
        Dim Parameter2Control_TextBox As System.Windows.Forms.TextBox
        Dim Parameter1Visible As Boolean
        Dim Parameter2Visible As Boolean
        Dim ParameterType As Short 'SelectList=0; MultiSelectList=1; TextBox=2
        Dim Enabled_Renamed As Boolean
        Dim Parameter1Title As String
        Dim Parameter2Title As String
    End Structure
	
	
	'Local variable to hold the current status of the form. 0=cancel 1=message 2=Dbase
	
	'Local varible to hold the source of the call. 1=panel.  2=Form
	
	'Holds user parameters
	
	'Holds original visible status
	
	'Array containing all of the list items
	'Array containing control info
	'  ControlTypes
	'      0  SelectList
	'      1  MultiSelectList
	'      2  TextBox
	'      3  YesNoList
	'      4  CheckBox
	
	
	'Determines if the user has done something to change the value
	
	
	
	
	
End Class
