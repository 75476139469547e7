' A modal dialog that lets the user choose a zone type, offering a list that depends on the zone
' number and the DSRF flag. Display fills the combo box through InitZoneTypeDisplay, may lock it
' by security view levels, then shows the form modally. The OK and Cancel handlers record a status
' and hide the form, which returns control to Display. On OK, Display writes the chosen value back
' through the ByRef iZoneType argument.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Friend Class frmZoneType7400
	Inherits System.Windows.Forms.Form
	
	Private Shared m_vb6FormDefInstance As frmZoneType7400
	Private Shared m_InitializingDefInstance As Boolean
	
	''' <summary>
	''' Labels shown in the combo box. The matching entry of arrZoneValues, read by the same index,
	''' is the value returned for that choice.
	''' </summary>
	Private arrZoneTypes As Object
	Private arrZoneValues As Object
	''' <summary>
	''' Set to 1 by OK and 2 by Cancel. It stays 0 if the dialog closes another way, and Display
	''' treats that like Cancel.
	''' </summary>
	Private m_iStatus As Short
	Private m_SecurityLevels As Collection
	
	''' <summary>
	''' Builds a new form when none exists yet or the previous one was disposed.
	''' </summary>
	Public Shared Property DefInstance() As frmZoneType7400
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmZoneType7400()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmZoneType7400)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	''' <summary>
	''' Returns 0 on OK, 1 otherwise, or the error number if a runtime error occurs. iZoneType is
	''' changed only on OK.
	''' </summary>
	Public Function Display(ByRef iZoneNum As Object, ByRef iDSRF As Object, ByRef iZoneType As Object, ByRef iMultiZoneType As Object, ByRef SecurityLevels As Object) As Integer
		
		On Error GoTo PROC_ERR
        VBLM_SetProperties()

        m_SecurityLevels = SecurityLevels

		InitZoneTypeDisplay(iZoneNum, iDSRF, iZoneType, iMultiZoneType)

		' If the authority level's ViewLevel is below the Type entry's ViewLevel, the list stays
		' visible but cannot be changed.
		If m_SecurityLevels.Item("AuthorityLevel").ViewLevel < m_SecurityLevels.Item("Type").ViewLevel Then
			cmbZoneType.Enabled = False
		End If

		Me.ShowDialog()

		If m_iStatus = 1 Then
			' Maps the selected index through arrZoneValues. For example, zone 140 with DSRF set
			' and index 1 yields 5.
			iZoneType = arrZoneValues(cmbZoneType.SelectedIndex)
			Display = 0
		Else
			Display = 1
		End If

PROC_EXIT:
		On Error Resume Next
		Me.Close()
		Exit Function

PROC_ERR:
		Display = Err.Number
		Resume PROC_EXIT
	End Function
	
	Private Sub InitZoneTypeDisplay(ByRef iZoneNum As Object, ByRef iDSRF As Object, ByRef iZoneType As Object, ByRef iMultiZoneType As Object)
		
		Dim i As Short
		
		' The zone number ranges pick the list: 1–8, 9–128, 129–136 (split by DSRF and by
		' 130–134), and 137 and above (split by DSRF).
		If (iZoneNum >= 1) And (iZoneNum < 9) Then
			arrZoneTypes = New Object() {GetMultiString(10540)}
			arrZoneValues = New Object() {0}
		ElseIf (iZoneNum >= 9) And (iZoneNum < 129) Then 
			arrZoneTypes = New Object() {GetMultiString(10540), GetMultiString(10542), GetMultiString(10543), GetMultiString(10544), GetMultiString(10545), GetMultiString(10548)}
			arrZoneValues = New Object() {0, 1, 2, 3, 4, 5}
		ElseIf (iZoneNum >= 129) And (iZoneNum < 137) Then 
			If iDSRF <> 0 Then
				arrZoneTypes = New Object() {GetMultiString(10311)}
				arrZoneValues = New Object() {0}
			ElseIf (iZoneNum >= 130) And (iZoneNum <= 134) Then 
				arrZoneTypes = New Object() {GetMultiString(10546), GetMultiString(10542), GetMultiString(10543), GetMultiString(10544), GetMultiString(10545)}
				arrZoneValues = New Object() {0, 1, 2, 3, 4, 5}
			Else
				arrZoneTypes = New Object() {GetMultiString(10540), GetMultiString(10542), GetMultiString(10543), GetMultiString(10544), GetMultiString(10545)}
				arrZoneValues = New Object() {0, 1, 2, 3, 4, 5}
			End If
		ElseIf iZoneNum >= 137 Then 
			If iDSRF <> 0 Then
				arrZoneTypes = New Object() {GetMultiString(10547), GetMultiString(10548)}
				arrZoneValues = New Object() {0, 5}
			Else
				arrZoneTypes = New Object() {GetMultiString(10554), GetMultiString(10542), GetMultiString(10543), GetMultiString(10544), GetMultiString(10545), GetMultiString(10548)}
				arrZoneValues = New Object() {0, 1, 2, 3, 4, 5}
			End If
		End If
		
		For i = 0 To UBound(arrZoneTypes)
			cmbZoneType.Items.Add(arrZoneTypes(i))
		Next i
		
		' Without DSRF, or for zones 9–128, the stored type is used directly as the index. For
		' zone 137 or above with DSRF and type 5, index 5 - 4 = 1 selects the entry whose value is
		' 5. All other cases select index 0.
		If iDSRF = 0 Or ((iZoneNum >= 9) And (iZoneNum < 129)) Then
			cmbZoneType.SelectedIndex = iZoneType
		ElseIf iZoneType = 5 And iZoneNum >= 137 Then 
			cmbZoneType.SelectedIndex = iZoneType - 4
		Else
			cmbZoneType.SelectedIndex = 0
		End If
	End Sub
	
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		m_iStatus = 2
		Me.Hide()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		m_iStatus = 1
		Me.Hide()
	End Sub
	
	Private Sub frmZoneType7400_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Centers the form on the primary screen, computing in twips and converting back to
        ' pixels. BoundsSpecified.Location makes the zero width and height arguments ignored.
        Me.SetBounds(CInt(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2)), CInt(VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2)), 0, 0, System.Windows.Forms.BoundsSpecified.Location)
	End Sub

    Private Sub VBLM_SetProperties()
        ' If a string lookup fails, the caption stays unchanged instead of aborting the load.
        On Error Resume Next
        ' 10318 Zone Type
        Me.Text = GetMultiString(10318)
        Label1.Text = GetMultiString(10318)
        cmdCancel.Text = GetMultiString(119)
        On Error GoTo 0
    End Sub
End Class
