' Keeps one default form reachable through the shared DefInstance property, which builds a new one
' whenever none exists or the last was disposed; the constructor takes that slot only during that
' build or when this type declares the entry point.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmWirelessSensorSensitivity
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					' EntryPoint is Nothing when no entry method exists, so the dereference can
					' throw; the empty Catch lets construction continue.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		InitializeComponent()
	End Sub
#Region "Upgrade Support "
	Public Shared Property DefInstance() As frmWirelessSensorSensitivity
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmWirelessSensorSensitivity()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmWirelessSensorSensitivity)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
End Class
