' Dialog that fills a zone-type combo box according to the zone number and a DSRF flag, preselects
' an entry, and records how it was closed. OK sets the status to 1 and Cancel sets it to 2, and
' both only hide the form. A shared default instance gives one reusable form: the DefInstance
' getter creates it on demand, and the constructor registers it. The label and value arrays are
' always replaced together by the same branch.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmZoneType7400
	Public Sub New()
		MyBase.New()
		' Only the first instance can become the default. It does so when it is being built by the
		' DefInstance getter, or when this form type is the application's startup type. Any
		' exception raised while reading the entry point is swallowed, which leaves the default
		' unset.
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
	Private Shared m_vb6FormDefInstance As frmZoneType7400
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmZoneType7400
		Get
			' A disposed default instance is replaced by a fresh one, so a closed form is never
			' handed back.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmZoneType7400()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
	Private arrZoneTypes As Object
	Private arrZoneValues As Object
	Private m_iStatus As Short
	Private m_SecurityLevels As Collection
	
	''' <summary>
	''' Picks the list by zone range: 1 to 8 gives one label, 9 to 128 gives six, 129 to 136 depends
	''' on the DSRF flag and on whether the zone is 130 to 134, and 137 and above gives two or six
	''' labels depending on the flag.
	''' </summary>
	Private Sub InitZoneTypeDisplay(ByRef iZoneNum As Object, ByRef iDSRF As Object, ByRef iZoneType As Object, ByRef iMultiZoneType As Object)
		Dim i As Short
		
		If (iZoneNum >= 1 And iZoneNum < 9) Then 'Security Zone
			arrZoneTypes = New Object(){GetMultiString(10540)} ' Not Used
			arrZoneValues = New Object(){0}
		ElseIf (iZoneNum >= 9 And iZoneNum < 129) Then 'General Zone
			arrZoneTypes = New Object(){GetMultiString(10540), GetMultiString(10542), GetMultiString(10543), GetMultiString(10544), GetMultiString(10545), GetMultiString(10548)}
			arrZoneValues = New Object(){0, 1, 2, 3, 4, 5}
		ElseIf (iZoneNum >= 129 And iZoneNum < 137) Then
			If (iDSRF <> 0) Then 'DSRF Zones (Not Used)
				arrZoneTypes = New Object(){GetMultiString(10311)}
				arrZoneValues = New Object(){0}
			ElseIf (iZoneNum >= 130 And iZoneNum <= 134) Then
				arrZoneTypes = New Object(){GetMultiString(10546), GetMultiString(10542), GetMultiString(10543), GetMultiString(10544), GetMultiString(10545)}
				arrZoneValues = New Object(){0, 1, 2, 3, 4, 5}
			Else
				arrZoneTypes = New Object(){GetMultiString(10540), GetMultiString(10542), GetMultiString(10543), GetMultiString(10544), GetMultiString(10545)}
				arrZoneValues = New Object(){0, 1, 2, 3, 4, 5}
			End If
		ElseIf (iZoneNum >= 137) Then
			If (iDSRF <> 0) Then 'DSRF Zones (Not Used)
				arrZoneTypes = New Object(){GetMultiString(10547), GetMultiString(10548)}
				arrZoneValues = New Object(){0, 5}
			Else
				arrZoneTypes = New Object(){GetMultiString(10554), GetMultiString(10542), GetMultiString(10543), GetMultiString(10544), GetMultiString(10545), GetMultiString(10548)}
				arrZoneValues = New Object(){0, 1, 2, 3, 4, 5}
			End If
		End If
		
		For i = 0 To UBound(arrZoneTypes)
			cmbZoneType.Items.Add((arrZoneTypes(i)))
		Next 
		
		' Non-DSRF zones and general zones use the zone type directly as the list index. For
		' example, DSRF zone 140 with type 5 gives index 5 - 4 = 1, the second of its two labels.
		' Any other DSRF case selects index 0.
		If (iDSRF = 0) Or ((iZoneNum >= 9 And iZoneNum < 129)) Then 'Not a DSRF Zone OR is a General Zone
			cmbZoneType.SelectedIndex = iZoneType
		ElseIf (iZoneType = 5) Then 
			cmbZoneType.SelectedIndex = iZoneType - 4
		Else
			cmbZoneType.SelectedIndex = 0
		End If
		
		
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		' Hiding rather than closing keeps the instance and its status readable after the dialog
		' returns.
		m_iStatus = 2
		Me.Hide()
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		m_iStatus = 1
		Me.Hide()
	End Sub
	
	''' <summary>
	''' Centers the form on the primary screen by converting pixels to twips and back, and sets only
	''' X and Y so the size stays unchanged.
	''' </summary>
	Private Sub frmZoneType7400_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'Position the form in the center of the screen
		Me.SetBounds(CInt(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2)), CInt(VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2)), 0, 0, System.Windows.Forms.BoundsSpecified.X Or System.Windows.Forms.BoundsSpecified.Y)
	End Sub
End Class
