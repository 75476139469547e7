' Dialog for picking a pulse count and the time within which it must occur. It is reached through
' a shared default instance, so callers show and hide one form. Choosing the first count entry
' resets and disables the time choice. OK sets m_iStatus to 0 and Cancel does not. Both buttons
' only hide the form, and each load sets INTERVAL_1 and INTERVAL_2.
Option Strict Off
Option Explicit On

Partial Friend Class frmPulseCount6412
	Inherits System.Windows.Forms.Form
	
	'current passwd and access level
	
	Public Sub New()
		MyBase.New()
		' Only the first instance becomes the default: the one DefInstance builds, or else the
		' start-up form.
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
	
	'New - replaces Set DefInstance = Nothing
	Public Shared Property DefInstance() As frmPulseCount6412
		Get
			' A disposed form is replaced, so reading DefInstance after the form was closed gives
			' a new one.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' The flag lets the constructor adopt this new instance as the default.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmPulseCount6412
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmPulseCount6412)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	Private Sub cbPulseCount_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbPulseCount.SelectedIndexChanged
		'update based on change
		If (cbPulseCount.SelectedIndex = 0) Then
			cbPulseCountTime.SelectedIndex = 0
			cbPulseCountTime.Enabled = False
			lblWithin.Enabled = False
		Else
			cbPulseCountTime.Enabled = True
			lblWithin.Enabled = True
		End If
		
	End Sub
	
	Private Sub cbPulseCountTime_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
	End Sub
	
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Hiding rather than closing keeps the default instance and its selections for the next
        ' show.
        frmPulseCount6412.DefInstance.Hide()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        'should fwd values to control unit control/display
        m_iStatus = 0

        frmPulseCount6412.DefInstance.Hide()

    End Sub

    Private Sub frmPulseCount6412_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' These are set again on every load of the form.
        INTERVAL_1 = 10
        INTERVAL_2 = 90
    End Sub
End Class
