' Keeps one shared default form, recorded either when DefInstance builds it or when this type
' holds the program's entry point, and attaches load, button, text and combo handlers once the
' controls exist.
Partial Friend Class frmOutputFuncs7400
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					' Any failure reading the entry point is swallowed, leaving no default set.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		InitializeComponent()
		Form_Initialize_Renamed()
		AddHandler Me.Load, AddressOf frmOutputFuncs7400_Load
		AddHandler cmdCancel.Click, AddressOf cmdCancel_Click
		AddHandler cmdOK.Click, AddressOf cmdOK_Click
		AddHandler txtSecondZone.TextChanged, AddressOf txtSecondZone_TextChanged
		AddHandler txtFirstZone.TextChanged, AddressOf txtFirstZone_TextChanged
		AddHandler cmbType.SelectedIndexChanged, AddressOf cmbType_SelectedIndexChanged
	End Sub

	Public Shared Property DefInstance() As frmOutputFuncs7400
		Get
			' A closed, disposed form is replaced by a fresh one on next access.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' The flag makes the constructor register this instance as the default.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmOutputFuncs7400()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmOutputFuncs7400)
			m_vb6FormDefInstance = Value
		End Set
	End Property
End Class
