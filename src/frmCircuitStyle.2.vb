' Offers a dialog for choosing between two circuit styles, built and reused through the shared
' DefInstance property. InitTypes fills the combo box, and the selection handler copies the chosen
' index into m_iCircuitStyleStatus. OK or Cancel records 1 or 2 in m_iStatus before hiding the
' form, so both values stay on the live instance for the caller.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class frmCircuitStyle
	Inherits System.Windows.Forms.Form
	
	Private Shared m_vb6FormDefInstance As frmCircuitStyle
	Private Shared m_InitializingDefInstance As Boolean
	Dim m_iStatus As Short
	''' <summary>
	''' Holds the combo index of the most recent selection. InitTypes sets no selection itself, so
	''' this changes only when the combo's selected index changes.
	''' </summary>
	Dim m_iCircuitStyleStatus As Short

	Public Shared Property DefInstance() As frmCircuitStyle
		Get
			' A disposed or missing form is replaced on access; the initializing flag is raised
			' only during construction.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmCircuitStyle()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmCircuitStyle)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	Public Sub InitTypes()
		' Clearing before inserting keeps the list at exactly two entries however often InitTypes
		' is called.
		cmbCircuitStyle.Items.Clear()
		With cmbCircuitStyle
			.Items.Insert(0,modGeneral.GetMultiString(10824))
			.Items.Insert(1,modGeneral.GetMultiString(10826))
		End With 
	End Sub
	
	Private Sub cmbCircuitStyle_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbCircuitStyle.SelectedIndexChanged
		m_iCircuitStyleStatus = cmbCircuitStyle.SelectedIndex
	End Sub
	
	Private Sub cmdcancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdcancel.Click

        ' Hiding keeps the form undisposed, so DefInstance returns this same instance and its
        ' status values.
        m_iStatus = 2
        Me.Hide()
    End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        m_iStatus = 1
        Me.Hide()
    End Sub
	
	Private Sub frmCircuitStyle_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Call VBLM_SetProperties ()
	End Sub
	Private Sub VBLM_SetProperties()
		cmdcancel.Text = GetMultiString (119)
		cmdOK.Text = GetMultiString (101)
		Me.Text = GetMultiString (10849)
		lblCircuitStyle.Text = GetMultiString (10850)
		fraCircuitStyle.Text = GetMultiString (10930)
	End Sub
End Class
