' A dialog that enables the alarm-verified box only for zone function type 1, records OK as status
' 1 and Cancel as 2 before hiding, and centers itself on load. A shared DefInstance hands out one
' lazily built form, which is rebuilt once disposed.
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support

Friend Class frmZoneFuncDesc7400
	Inherits System.Windows.Forms.Form

	Private m_iStatus As Short
	Private m_bAllowUpdate As Boolean
	Private m_SecurityLevels As Collection

#Region "Upgrade Support "
	''' <summary>
	''' The instance is recreated whenever it is missing or disposed, and the flag is true only
	''' while the constructor runs.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmZoneFuncDesc7400
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmZoneFuncDesc7400
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmZoneFuncDesc7400()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmZoneFuncDesc7400)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region

	Private Sub cmbZoneFunc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbZoneFunc.SelectedIndexChanged
		Dim iZoneFunc As Short

		iZoneFunc = cmbZoneFunc.SelectedIndex
		' The type comes from the combo's text, not its index.
		Select Case CheckZoneFunctions_Type(cmbZoneFunc.Text)
			Case 1
				ChkAlarmVerified.Enabled = True
			Case Else
				ChkAlarmVerified.Enabled = False
		End Select

	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		' Hide, not Close, keeps the form and m_iStatus readable by the caller.
		m_iStatus = 2
		Me.Hide()
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		m_iStatus = 1
		Me.Hide()
	End Sub

	Private Sub frmZoneFuncDesc7400_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		VBLM_SetProperties()

		' Only the position changes: a 1920-pixel screen and a 400-pixel form give X = 760, while
		' width and height stay as they are.
		Me.SetBounds(CInt(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2)), CInt(VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2)), 0, 0, System.Windows.Forms.BoundsSpecified.X Or System.Windows.Forms.BoundsSpecified.Y)

	End Sub

End Class
