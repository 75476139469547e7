' A dialog form for editing a panel's offset from GMT in hours and minutes, plus flags for whether
' the panel is behind GMT and whether it uses daylight saving. Typed hours and minutes are checked
' and copied into up-down controls. Hours are capped at 12, and an offset of 12 hours forces the
' minutes to 0. OK and Cancel record a status and hide the form rather than closing it, so the
' shared DefInstance stays usable.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmPanelGMT
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' The first instance becomes the default instance if the DefInstance getter is building it, or
	''' if this form is the program's entry-point type. Reflection errors are swallowed.
	''' </summary>
	Public Sub New()
		MyBase.New()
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
	End Sub

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmPanelGMT
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmPanelGMT
		Get
			' A disposed default instance is replaced. The flag lets the constructor claim the new
			' instance.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmPanelGMT()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmPanelGMT)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region

    ''' <summary>
    ''' m_iStatus is 0 before either button is pressed, 1 after OK and 2 after Cancel.
    ''' </summary>
    Private m_Hrs, m_Mins, m_iStatus As Short
	Private m_SecurityLevels As Collection

	''' <summary>
	''' The arguments are late-bound Objects. Any nonzero flag checks its box and zero clears it.
	''' Setting the text boxes runs their TextChanged handlers.
	''' </summary>
	Private Sub InitDisplay(ByRef Hrs As Object, ByRef Mins As Object, ByRef IsPanelBehind As Object, ByRef PanelDayLightSaving As Object)
        txthrsfromGMT.Text = Hrs
        txtminfromGMT.Text = Mins

        If IsPanelBehind = 0 Then
            chkPanelTime.CheckState = 0
        Else
            chkPanelTime.CheckState = 1
        End If

        If PanelDayLightSaving = 0 Then
            chkPanelDayLightSaving.CheckState = 0
        Else
            chkPanelDayLightSaving.CheckState = 1
        End If

    End Sub


    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        m_iStatus = 2
        Me.Hide()
    End Sub

	Private Sub cmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        m_iStatus = 1
		Me.Hide()
    End Sub

	
	Private Sub frmPanelGMT_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim wLeft, wTop As Integer
		
		' Centres the form on the primary screen. For example, a 1920-pixel-wide screen and a
		' 400-pixel form give a left edge of 760.
		wLeft = VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2)
		wTop = VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2)
		
		' Only X and Y are applied, so the form keeps its size.
		Me.SetBounds(wLeft, wTop, 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)
        
	End Sub

  
    Private Sub txthrsfromGMT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txthrsfromGMT.TextChanged
        ' This Static flag lasts across calls. It marks the handler's own rewrite of the text, so
        ' the nested TextChanged call stops before touching the up-down.
        Static txthrsChangeBlock As Boolean

        ' An empty box is allowed so the user can clear it before retyping.
        If txthrsfromGMT.Text = "" Then Exit Sub

        If Not IsNumber(txthrsfromGMT.Text, -1, -1) Then
            txthrsChangeBlock = True
            txthrsfromGMT.Text = m_Hrs
            txthrsfromGMT.SelectionStart = Len(txthrsfromGMT.Text)
            txthrsChangeBlock = False
            Beep()
            Exit Sub
        End If

        If txthrsChangeBlock = True Then Exit Sub

        ' Above 12, the text reverts to m_Hrs, which raises a nested TextChanged.
        If CShort(txthrsfromGMT.Text) > 12 Then txthrsfromGMT.Text = m_Hrs

        udHrsfromGMT.Value = CShort(txthrsfromGMT.Text)
    End Sub

    Private Sub txtminfromGMT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtminfromGMT.TextChanged
        Static txtminsChangeBlock As Boolean

        If txtminfromGMT.Text = "" Then Exit Sub

        If Not IsNumber(txtminfromGMT.Text, -1, -1) Then
            txtminsChangeBlock = True
            txtminfromGMT.Text = m_Mins
            txtminfromGMT.SelectionStart = Len(txtminfromGMT.Text)
            txtminsChangeBlock = False
            Beep()
            Exit Sub
        End If

        If txtminsChangeBlock = True Then Exit Sub

        If CShort(txtminfromGMT.Text) > 59 Then txtminfromGMT.Text = m_Mins

        ' At 12 hours the minutes are forced to 0 whatever is typed, so the largest offset is
        ' 12:00.
        If udHrsfromGMT.Value = 12 Then
            udMinfromGMT.Value = 0
        Else
            udMinfromGMT.Value = CShort(txtminfromGMT.Text)
        End If

    End Sub

    Private Sub udHrsfromGMT_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles udHrsfromGMT.Change
        ' This mirrors the 12-hour rule when the spinner changes, and disables the minutes at 12.
        If udHrsfromGMT.Value = 12 Then
            udMinfromGMT.Value = 0
            udMinfromGMT.Enabled = False
        Else
            udMinfromGMT.Enabled = True
        End If
    End Sub
End Class
