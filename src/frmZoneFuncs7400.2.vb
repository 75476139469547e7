' Exposes one default form through the shared DefInstance property, building a new one whenever
' none exists or the last was disposed, and runs Form_Initialize_Renamed once the controls exist
' on every construction.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmZoneFuncs7400
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		InitializeComponent()
		Form_Initialize_Renamed()
	End Sub
#Region "Upgrade Support "
	Public Shared Property DefInstance() As frmZoneFuncs7400
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' Raised only around this construction so the constructor takes an empty slot; the
				' assignment below also replaces a disposed form, which the constructor's Nothing
				' check skips.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmZoneFuncs7400()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmZoneFuncs7400)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
End Class
