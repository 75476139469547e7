Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmPanelNotes
	Inherits System.Windows.Forms.Form
    '************************************************************************************
    '   frmPanelNotes - Display, Add, or Delete a Panel Note
	'************************************************************************************
	
    Public Enum eNoteTypes
        ''' <summary>
        ''' These values are the NoteTypeID numbers stored with each note.
        ''' </summary>
        eZoneNote = 1
        eNoteAccount
        eNoteSystem
    End Enum

	Private Shared m_vb6FormDefInstance As frmPanelNotes
	Private Shared m_InitializingDefInstance As Boolean

	Private Const mcMODULE_NAME As String = "frmPanelNotes"
	
	Private m_iStatus As Short

	Public Shared Property DefInstance() As frmPanelNotes
		Get
			' A disposed default instance is replaced by a new form.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' While this flag is set, the constructor registers the new form as the default
				' instance.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmPanelNotes()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmPanelNotes)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	''' <summary>
	''' Returns 1 when the user cancels, 0 when OK is clicked, or the error number when a step
	''' fails. sNote is filled in either way; sFirstLine is set only on OK.
	''' </summary>
	Public Function Display(ByVal PanelGUID As String, ByVal NoteHeader As String, ByVal NoteTypeID As Integer, ByRef sNote As Object, ByRef sFirstLine As Object, ByVal IsInMemory As Boolean) As Integer
		'*****************************************************************
		'   Displays a Panel Note.
		'
        '   PanelGUID:   The panel GUID.
        '   NoteHeader:  Contains iLocationID (Num<>0), iAccountID (Num=0), vbNullString (system notes)
        '   NoteTypeID:  1 (Zone Notes)
        '                2 (Account Notes)
        '                3 (System Notes)
        '   sNote:       Returns the by reference string.
		'*****************************************************************
        On Error GoTo MsgBox_Renamed
        VBLM_SetProperties()
        Display = 1

        Dim Rs As DAO.Recordset
        Dim Db As DAO.Database

        Dim iTemp As Integer
        Dim sSqlStmt As String
        Dim sTitle As String

        Dim lPosition As Integer


        iTemp = modGeneral.InitApplicationVariables()
        ' Helpers return 0 on success. Any other code is raised so the error handler runs.
        If iTemp Then Err.Raise(iTemp)

        ' Single quotes are doubled so PanelGUID and NoteHeader stay inside their SQL literals.
        ' NoteTypeID is an Integer and needs no quotes.
        sSqlStmt = "SELECT * FROM [PanelNotes] WHERE [PanelGUID] = '" & Replace(PanelGUID, "'", "''") & "' AND [NoteHeader] = '" & Replace(NoteHeader, "'", "''") & "' AND [NoteTypeID] = " & NoteTypeID


        If Not IsInMemory Then
            iTemp = modDbObj.OpenSecureDB("PanelNotes", Db, False)
            If iTemp Then Err.Raise(iTemp)

            iTemp = gDbObj.CreateDynaWise(Db, Rs, sSqlStmt, CShort(2), "PanelNotes", CShort(4))
            If iTemp Then Err.Raise(iTemp)

            If Not Rs.EOF Then
                txtPanelNotes.Text = CStr(Rs.Fields("Memo").Value)
            Else
                txtPanelNotes.Text = ""
            End If

            Rs.Close()
            Db.Close()
        Else
            ' With IsInMemory, the caller's sNote is shown and the database is not read at this
            ' point.
            txtPanelNotes.Text = sNote
        End If

        sTitle = modGeneral.GetMultiString(1378)
        sTitle = modGeneral.ReplaceVariable(sTitle, "TITLE", NoteHeader)

        Me.Text = sTitle
        ' This blocks until cmdOK or cmdCancel sets m_iStatus and hides the form.
        Me.ShowDialog()


        If m_iStatus = 1 Then
            iTemp = modDbObj.OpenSecureDB("PanelNotes", Db, False)
            If iTemp Then Err.Raise(iTemp)

            iTemp = gDbObj.CreateDynaWise(Db, Rs, sSqlStmt, CShort(2), "PanelNotes", CShort(0))
            If iTemp Then Err.Raise(iTemp)

            If VB.Len(txtPanelNotes.Text) > 0 Then
                ' Only system notes are saved or overwritten here. Zone and account notes reach
                ' the caller only through sNote.
                If NoteTypeID = eNoteTypes.eNoteSystem Then 'system
                    If Rs.EOF Then 'ADD
                        iTemp = gDbObj.AddNewDsWise(Rs, CShort(2), "")
                        If iTemp Then Err.Raise(iTemp)
                    Else 'OVERWRITE
                        iTemp = gDbObj.EditDsWise(Rs, CShort(2), "")
                        If iTemp Then Err.Raise(iTemp)
                    End If
                    Rs.Fields("PanelGUID").Value = PanelGUID
                    Rs.Fields("NoteHeader").Value = NoteHeader
                    Rs.Fields("NoteTypeID").Value = NoteTypeID
                    Rs.Fields("Memo").Value = txtPanelNotes.Text
                    iTemp = gDbObj.UpdateDsWise(Rs, CShort(2), "")
                    If iTemp Then Err.Raise(iTemp)
                End If

            Else
                ' Emptying the text deletes the stored system note. If no record exists, nothing
                ' is done.
                If Not Rs.EOF Then
                    If NoteTypeID = eNoteTypes.eNoteSystem Then 'system
                        iTemp = gDbObj.DeleteDsWise(Rs, CShort(2), "")
                        If iTemp Then Err.Raise(iTemp)
                    End If

                End If
            End If

            ' The first line is the text before the first CRLF. For "Alarm" & vbCrLf & "Reset",
            ' lPosition is 6 and sFirstLine is "Alarm". With no CRLF, the whole text is used.
            lPosition = InStr(1, txtPanelNotes.Text, vbCrLf)


            'UPGRADE_WARNING: Mid has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="9B7D5ADD-D8FE-4819-A36C-6DEC0F33734C"'
            If lPosition Then sFirstLine = Mid(txtPanelNotes.Text, 1, lPosition - 1) Else sFirstLine = txtPanelNotes.Text

            ' False converts to 0 in the Integer result.
            Display = False 'means ok was clicked
        End If

        ' This runs after both OK and Cancel, so sNote gets the box text even when the dialog was
        ' cancelled.
        sNote = txtPanelNotes.Text

' Cleanup runs after success and after an error. Resume Next ignores closing objects that are
' already closed or Nothing.
ErrHandler:
        On Error Resume Next

        Rs.Close()
        Db.Close()
        'UPGRADE_NOTE: Object Rs may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        Rs = Nothing
        'UPGRADE_NOTE: Object Db may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        Db = Nothing
        'UPGRADE_NOTE: Object gDbObj may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        gDbObj = Nothing

        'UPGRADE_NOTE: Object gErrObj may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        gErrObj = Nothing
        'UPGRADE_NOTE: Object gString may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        gString = Nothing

        Me.Close()
        Exit Function

' The error is logged and shown through gErrObj when it exists, then control resumes at the
' cleanup block.
MsgBox_Renamed:
        Display = Err.Number
        If Not gErrObj Is Nothing Then
            With gErrObj
                .Add(Err.Number, , , , Today, TimeOfDay, , mcMODULE_NAME, "Display()", , , , , gWarningLevel)
                .AddlText = Err.Description
                .MsgBox_Renamed()
                .LogError()
                .Clear()
            End With
        End If
        Resume ErrHandler
        Resume

    End Function

    ''' <summary>
    ''' The 15500 limit matches MaxLength on both text boxes. With 15000 characters already stored,
    ''' a note of 501 characters is refused.
    ''' </summary>
    Private Sub cmdAddNote_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddNote.Click
        '************************************************************
        'Adds a note to the active notes window
        '************************************************************
        On Error Resume Next

        'make sure that the note isnt bigger than 15500 char
        If VB.Len(txtNote.Text) > 15500 - VB.Len(txtPanelNotes.Text) Then
            MsgBox(GetMultiString(1376), , GetMultiString(1377))
            Exit Sub
        End If

        'jump to the end of the active note text box
        txtPanelNotes.SelectionStart = VB.Len(txtPanelNotes.Text)

        If VB.Len(txtPanelNotes.Text) > 0 Then
            'UPGRADE_WARNING: Mid has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="9B7D5ADD-D8FE-4819-A36C-6DEC0F33734C"'
            If VB.Mid(txtPanelNotes.Text, VB.Len(txtPanelNotes.Text), 1) <> vbLf Then
                txtPanelNotes.SelectedText = vbNewLine & txtNote.Text
            Else
                txtPanelNotes.SelectedText = txtNote.Text
            End If
        Else
            txtPanelNotes.SelectedText = txtNote.Text
        End If

        'reset the note text box
        txtNote.Text = ""

        'put the focus to the note text box
        txtNote.Focus()


    End Sub

    Private Sub cmdDateTime_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDateTime.Click
        '************************************************************
        'Puts date/Time at the beginning.
        '************************************************************
        On Error Resume Next
        'put the current time and date at the beginning of the note text box
        txtNote.SelectionStart = 0
        ' The date and time follow the current regional format.
        txtNote.SelectedText = VB.Now & " - "

        'put the focus to the note text box
        txtNote.Focus()


    End Sub

    Private Sub frmPanelNotes_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        '*****************************************
        'Handles the form activate
        '*****************************************
        On Error Resume Next

        'put the focus to the note text box
        txtNote.Focus()


    End Sub

    Private Sub frmPanelNotes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '***********************************************
        'Handles form load
        '***********************************************
        On Error Resume Next

        ' Centers the form on the primary screen. Width and height of 0 are ignored because only
        ' the location is specified.
        Me.SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, System.Windows.Forms.BoundsSpecified.Location)

    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        '************************************************************
        'Close the form
        '************************************************************
        On Error Resume Next

        ' 2 means Cancel. Display treats anything other than 1 as not confirmed.
        m_iStatus = 2

        'exit the screen
        Me.Hide()

    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        '************************************************************
        'Close the form
        '************************************************************
        On Error Resume Next

        ' 1 tells Display to save and to return the first line.
        m_iStatus = 1
        'exit the screen
        Me.Hide()

    End Sub
	
	''' <summary>
	''' Each caption is read from the string table by its ID, and errors are ignored so a missing
	''' string leaves the default caption.
	''' </summary>
	Private Sub VBLM_SetProperties()
		'*************************************************************
		'Handles language (and property) changes for this form.
		'*************************************************************
		On Error Resume Next
		
		Me.Text = GetMultiString(1371)
		cmdAddNote.Text = GetMultiString(1372)
		cmdDateTime.Text = GetMultiString(1373)
		cmdOK.Text = GetMultiString(101)
		cmdCancel.Text = GetMultiString(119)
		Label2.Text = GetMultiString(1374)
		Label1.Text = GetMultiString(1375)
		
		On Error GoTo 0
		
	End Sub
End Class
