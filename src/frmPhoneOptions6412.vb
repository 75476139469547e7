Partial Friend Class frmPhoneOptions6412
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		' Only the first instance becomes the default, unless DefInstance is the one creating it.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' Any error reading the entry point just leaves no default instance set.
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

	Public Shared Property DefInstance() As frmPhoneOptions6412
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' This flag tells the constructor to register the new instance as the default.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmPhoneOptions6412()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmPhoneOptions6412)
			m_vb6FormDefInstance = Value
		End Set
	End Property
End Class
