Option Strict Off
Option Explicit On

Imports NEDFTMgr
Friend Class frmPointCodes2000
    Inherits System.Windows.Forms.Form
	'  frmPointCodes
	
    Private m_iStatus As Short
	
	' Array markers
	Private m_iTopDigit As Short
	
	' Internal property variables
    Private m_PanelType As modPanelTypes.ePanelType
	
	Private Shared m_vb6FormDefInstance As frmPointCodes2000
	Private Shared m_InitializingDefInstance As Boolean
	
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
	
	Public Shared Property DefInstance() As frmPointCodes2000
		Get
			' A closed form is disposed, so a fresh one is built on next use.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' This flag makes the constructor register the new form as the default instance.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmPointCodes2000()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmPointCodes2000)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
    Private Sub frmPointCodes2000_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' WHAT: Set focus to first combo box
		
        cmbDigit(1).Focus()
		
		Form_MousePointer_Default()
    End Sub
	
	
	
	
    Private Sub cmbDigit_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDigit.SelectedIndexChanged
        Dim cmbSender As System.Windows.Forms.ComboBox = CType(eventSender, System.Windows.Forms.ComboBox)
        Dim iIndex As Integer = cmbDigit.GetIndex(cmbSender)
		
		' WHAT: Display English folllowing selected item in code
		'       paired with combo boxes.
		
        Dim iSelIndex As Integer = cmbSender.SelectedIndex
		
		cmbDigit_Click(iIndex)
		
		' ERROR:
		On Error GoTo cmbDigit_Change_Error
		
        ' With no selection (SelectedIndex -1) this line raises, and the handler below reports it.
        lblDigit(iIndex).Text = cmbSender.Items(iSelIndex).ToString
		
cmbDigit_Change_Exit: 
		Exit Sub
		
cmbDigit_Change_Error: 
		Select Case ErrorHandler(Err.Number, "cmbDigit_Change", ErrorHelp.ERROR_SYSTEM_ERR)
			Case ErrorResponse.ERROR_RETRY
				' Retry runs the failing line again.
				Resume 
			Case Else
				Resume cmbDigit_Change_Exit
		End Select
	End Sub
	
	
	
	
	Private Sub cmbDigit_Click(ByVal index As Object)
		
		' WHAT: Clear following combo boxes if
		'       selected item is PN (Point Not Installed)
		
		Dim II As Integer
		
		' Each SelectedIndex set below raises SelectedIndexChanged again for the combo it changes.
		If cmbDigit(index).SelectedIndex >= 0 AndAlso colIDs(index)(cmbDigit(index).SelectedIndex) = "PN" Then
			For II = index + 1 To m_iTopDigit
				
				If index > 1 Then
					' In VB True converts to -1, so the digit right after index gets SelectedIndex
					' -1 (blank) and later digits get 0. For example, index 2 gives digit 3 = -1
					' and digits 4 and 5 = 0.
					cmbDigit(II).SelectedIndex = CInt(II = index + 1)
				Else
					cmbDigit(II).SelectedIndex = 0
				End If
			Next II
		End If
	End Sub
	
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		
		' WHAT: Cancel the point and return to
		'       Add | Point screen with focus set to
		'       frame containing the Point Codes button.
		
		If m_iStatus = TBS_Add Then
			' Adding
			frmPoint2000.DefInstance.Activate()
			
			' A control inside a disabled container cannot take focus, so focus only when sstPoint
			' is enabled.
			If frmPoint2000.DefInstance.sstPoint.Enabled Then
				frmPoint2000.DefInstance.fraPointCodes.Focus()
			End If
		Else
			' Editing
			frmPointEdit.DefInstance.Activate()
			
			If frmPointEdit.DefInstance.sstPoint.Enabled Then
				frmPointEdit.DefInstance.fraPointCodes.Focus()
			End If
		End If
		
        ' Set before Close so a ShowDialog caller reads Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub
	
	
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		
		Dim II As Integer
        Dim sDescrip As String = Nothing
		
		' WHAT: Update selection in PointCodes array
		'       and display selection result in form
		'       used to select the point codes.
		
		' See if codes are the same as current.
		
		For II = 1 To m_iTopDigit
			
			If cmbDigit(II).SelectedIndex >= 0 AndAlso sSelID(II) <> colIDs(II)(cmbDigit(II).SelectedIndex) Then
				sSelID(II) = colIDs(II)(cmbDigit(II).SelectedIndex)
			End If
		Next II
		
		
		
		' Fill-in points screen
		
		If m_iStatus = TBS_Add Then
			' Adding
			frmPoint2000.DefInstance.Activate()
			
			If frmPoint2000.DefInstance.sstPoint.Enabled Then
				frmPoint2000.DefInstance.txtPointName.Focus()
			End If
		Else
			' Editing
			frmPointEdit.DefInstance.Activate()
			
			If frmPointEdit.DefInstance.sstPoint.Enabled Then
				frmPointEdit.DefInstance.txtPointName.Focus()
			End If
		End If
		
        ' Set before Close so a ShowDialog caller reads OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
		Me.Close()
	End Sub
End Class
