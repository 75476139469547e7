' Holds one shared default instance of the relay-parameter form, built lazily by DefInstance or
' taken from the first instance created when this form's type declares the program's entry point.
Option Strict Off
Option Explicit On

Imports NET_ErrorObject
Imports NET_RpsTLB
Imports NET_MultiString

Friend Class frmRelayParams2000
	Inherits System.Windows.Forms.Form

	Private Shared m_vb6FormDefInstance As frmRelayParams2000
	Private Shared m_InitializingDefInstance As Boolean
	
	Private m_iStatus As Short
	Private m_PanelType As ePanelType
	
	Private m_sFunction As String
	Private m_sParameter As String
	Private m_baParameterCode() As Byte
	
	Private m_SecurityLevels As Collection

	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			' DefInstance raises this flag around its own New call, so the form it builds
			' registers itself as the default.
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

    Public Shared Property DefInstance() As frmRelayParams2000
        Get
            ' A disposed form, such as one the user closed, is replaced by a fresh instance
            ' instead of being returned.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmRelayParams2000()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmRelayParams2000)
            m_vb6FormDefInstance = Value
        End Set
    End Property

End Class
