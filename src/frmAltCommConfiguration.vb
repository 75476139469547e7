' Implements the modal dialog for alternate communication configuration. Display stores the
' caller's indexes in fields, fills the mode list, selects the incoming indexes and then blocks in
' ShowDialog. OK and Cancel only record a status and hide the form, so Display resumes and copies
' the selected indexes back to its by-reference arguments only on OK. Each mode change rebuilds
' the three dependent lists. For modes 0 and 2 they are forced to index 0 and disabled; otherwise
' the stored values are restored.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility

Friend Class frmAltCommConfiguration
	Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmAltCommConfiguration
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Creates a new form when none exists or the stored one was disposed; the initializing flag is
	''' true only during that construction.
	''' </summary>
	Public Shared Property DefInstance() As frmAltCommConfiguration
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmAltCommConfiguration()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmAltCommConfiguration)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	Private m_iStatus As Short
	Private m_iFunction As Short
	Private m_sZone As String
	Private m_bAllowUpdate As Boolean
	
	Private m_SecurityLevels As Microsoft.VisualBasic.Collection
	
	''' <summary>
	''' These hold the caller's original indexes, which InitAll uses to restore the dependent lists
	''' when the mode allows editing.
	''' </summary>
	Private m_vOpenClose As Object
	Private m_vMode As Object
	Private m_vAlarm As Object
    Private m_vAll As Object

    Public Function Display(ByRef vName As Object, ByRef vMode As Object, ByRef vAlarm As Object, ByRef vOpenClose As Object, ByRef vAll As Object, ByRef SecurityLevels As Object, ByRef iItemNo As Short) As Object
        '+++ VerSioN 2.0.10 +++
        On Error GoTo PROC_ERR

        ' These must be stored before any combo box is selected, because assigning cmbMode's index
        ' fires InitAll, which reads these fields.
        m_vMode = vMode
        m_vAlarm = vAlarm
        m_vOpenClose = vOpenClose
        m_vAll = vAll

        m_SecurityLevels = SecurityLevels

        ' Mode items must exist before SelectedIndex is set; an index outside the list raises an
        ' error, and Display returns its number.
        InitMode(iItemNo)

        'changed to indexes so everything can change without breaking the code
        cmbMode.SelectedIndex = CInt(vMode)
        ' These lists were filled by InitAll during the mode assignment above.
        cmbAlarm.SelectedIndex = CInt(vAlarm)
        cmbOpensCloses.SelectedIndex = CInt(vOpenClose)
        cmbAll.SelectedIndex = CInt(vAll)

        ' Blocks until the form is hidden; closing it any other way leaves the status at 0, which
        ' is treated like cancel.
        Me.ShowDialog()

        ' Only OK sets status 1; for example, choosing mode 1 writes 1 back into vMode, and
        ' Display returns 0.
        If m_iStatus = 1 Then
            'changed to indexes so everything can change without breaking the code
            vMode = cmbMode.SelectedIndex
            vAlarm = cmbAlarm.SelectedIndex
            vOpenClose = cmbOpensCloses.SelectedIndex
            vAll = cmbAll.SelectedIndex

            Display = 0S
        Else
            Display = 1S
        End If

PROC_EXIT:
        '+++ VerSioN 2.0.10 +++
        On Error Resume Next

        ' Runs after both success and error: it releases the collection, sets gDbObj, gErrObj and
        ' gString to Nothing, and closes the form.
        m_SecurityLevels = Nothing

        '+++ VerSioN 2.1.0 +++
        'UPGRADE_NOTE: Object gDbObj may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        gDbObj = Nothing
        'UPGRADE_NOTE: Object gErrObj may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        gErrObj = Nothing
        gString = Nothing

        Me.Close()

        Exit Function

PROC_ERR:
        '+++ VerSioN 2.0.10 +++
        Display = Err.Number

        Resume PROC_EXIT

        Resume
    End Function


    ''' <summary>
    ''' Builds three mode entries from localized strings; the third entry depends on whether the
    ''' item number is 132.
    ''' </summary>
    Private Sub InitMode(ByRef iItemNo As Short)
        '+++ VerSioN 2.0.10 +++
        On Error Resume Next

        With cmbMode
            .Items.Clear()
            .Items.Insert(0, GetMultiString(513))
            .Items.Insert(1, GetMultiString(10181))
            If iItemNo = 132 Then
                .Items.Insert(2, GetMultiString(10538))
            Else
                .Items.Insert(2, GetMultiString(10539))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the three dependent lists, each with the same two entries, every time the mode
    ''' changes.
    ''' </summary>
    Private Sub InitAll()
        '+++ VerSioN 2.0.10 +++
        On Error Resume Next

        With cmbAlarm
            .Items.Clear()
            .Items.Insert(0, GetMultiString(10549))
            .Items.Insert(1, GetMultiString(10550))
        End With
        With cmbOpensCloses
            .Items.Clear()
            .Items.Insert(0, GetMultiString(10549))
            .Items.Insert(1, GetMultiString(10550))
        End With
        With cmbAll
            .Items.Clear()
            .Items.Insert(0, GetMultiString(10549))
            .Items.Insert(1, GetMultiString(10550))
        End With

        ' For example, mode index 2 forces all three lists to index 0 and disables them, while
        ' mode 1 or an unset index of -1 restores the stored values and enables them.
        If cmbMode.SelectedIndex = 0 Or cmbMode.SelectedIndex = 2 Then
            cmbAlarm.SelectedIndex = 0
            cmbOpensCloses.SelectedIndex = 0
            cmbAll.SelectedIndex = 0

            cmbAlarm.Enabled = False
            cmbOpensCloses.Enabled = False
            cmbAll.Enabled = False
        Else
            cmbAlarm.SelectedIndex = CInt(m_vAlarm)
            cmbOpensCloses.SelectedIndex = CInt(m_vOpenClose)
            cmbAll.SelectedIndex = CInt(m_vAll)

            cmbAlarm.Enabled = True
            cmbOpensCloses.Enabled = True
            cmbAll.Enabled = True
        End If
    End Sub

    Private Sub cmbMode_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMode.SelectedIndexChanged
        Call InitAll()
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        On Error Resume Next

        ' Hiding rather than closing ends ShowDialog and leaves the controls readable by Display.
        m_iStatus = 2

        Me.Hide()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        On Error Resume Next

        m_iStatus = 1

        Me.Hide()
    End Sub

    Private Sub Form_Initialize_Renamed()
        '+++ VerSioN 2.0.10 +++
        On Error Resume Next

        InitApplicationVariables()
    End Sub

    Private Sub frmAltCommConfiguration_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '+++ VerSioN 2.0.10 +++
        On Error Resume Next

        Call VBLM_SetProperties()

        ' Centres the form on the primary screen and changes only its location; for example, a
        ' 1024-pixel screen and a 400-pixel form give x = 312.
        SetBounds(CInt(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2)), CInt(VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2)), 0, 0, Windows.Forms.BoundsSpecified.Location)
    End Sub

    Private Sub VBLM_SetProperties()
        'Set captions and text for the controls on the form

        On Error Resume Next

        ' The button captions come from the localized string table.
        cmdCancel.Text = GetMultiString(119)
        cmdOK.Text = GetMultiString(101)

        On Error GoTo 0

    End Sub
End Class
