' Presents a modal grid in which a list of passcodes, one per user row, can be reviewed and
' corrected before it is saved. Display stores the caller's arrays and flags in fields, sets the
' localised captions, and fills the grid through InitTypes. Entries from the second array are
' painted red when they reach the passcode length and blue when they are shorter. Display then
' blocks in ShowDialog while the grid's key and edit events call ValidateSelection, which compares
' a passcode with the five last-digit neighbours from CalculateDuressPasscode, and CheckNeighbour,
' which releases rows whose conflict has gone. Two per-row flag arrays decide whether OK is
' enabled; cmdOK and cmdCancel set m_iStatus and hide the form, and Display then copies the
' results back.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmVerifyPasscodes
	Const mcMODULE_NAME As String = "frmVerifyPasscodes"
	''' <summary>
	''' Outcome returned to the caller through bChangedStatus: 0 after a confirmed Cancel, 1 after
	''' OK with the corrected-save option, 2 after OK with the other option; it starts at 0.
	''' </summary>
	Dim m_iStatus As Short
	
	''' <summary>
	''' Keyed collection of security items; in Display the item stored under "AuthorityLevel" is
	''' compared with every item to decide whether the editing controls stay visible.
	''' </summary>
	Dim m_SecurityLevels As Collection
	'Used in the event this module becomes a comm module.
	Dim m_passcodeLen As Short
	
	''' <summary>
	''' Cell text captured by fa_BeforeEdit or fa_ClickEvent before editing starts; every rejection
	''' path writes it back into the cell, and CheckNeighbour receives it as the passcode being
	''' replaced.
	''' </summary>
	Dim gPrevValue As Object
	''' <summary>
	''' Holds the incoming bChangedStatus; the status handed back comes from m_iStatus instead.
	''' </summary>
	Dim mbChanged As Byte
    ''' <summary>
    ''' Caller's result array, refreshed from grid column 1 after each edit and whenever optSave is
    ''' selected, then copied back by Display; grid row r maps to index r - 1.
    ''' </summary>
    Dim m_vResult As Object
    Dim m_vpresent As Object
    
    ''' <summary>
    ''' Scratch flag reused by ValidateSelection (a clash was found) and optSave_CheckedChanged
    ''' (some row is still flagged); it carries no meaning between calls.
    ''' </summary>
    Dim bdirty As Boolean
    ''' <summary>
    ''' Indexed by grid row, from 1 upward because row 0 is the header. Nonzero marks a row whose
    ''' passcode is in conflict and painted red; InitTypes sets it, ValidateSelection and
    ''' CheckNeighbour clear it, and any nonzero entry keeps OK from being enabled.
    ''' </summary>
    Dim m_DuplicateCorrectColorStatus(250) As Short
    ''' <summary>
    ''' Indexed by grid row like the array above; nonzero marks an entry shorter than the passcode
    ''' length, and it is cleared when the row is changed to a new value.
    ''' </summary>
    Dim m_Unusable(250) As Short
    ''' <summary>
    ''' Scratch list of neighbouring rows, built and consumed inside CheckNeighbour.
    ''' </summary>
    Dim m_NeighbourCol As New Collection
    ''' <summary>
    ''' Grid row count including the header row, so user rows run from 1 to this value minus 1.
    ''' </summary>
    Dim m_iTotalNoOfUsers As Short
	'----------------------------------------------------------------------------------
	'Purpose: Main routine to initialize and display form.
	'Inputs:  vResult -   Array of verified and corrected passcodes/text.
	'         vpresent -  Passcodes or text which were entered and were not verified and
	'         corrected. This has been done to compare the passcodes with the nuisance
	
	'----------------------------------------------------------------------------------
	Public Function Display(ByRef vresult As Object, ByRef vpresent As Object, ByRef bChangedStatus As Short, ByRef vPasscodeLength As Short, ByRef iTotalNoOfUsers As Short, Optional ByRef bThroughSIA As Short = 0, Optional ByRef bThroughComm As Short = 0, Optional ByRef SecurityLevels As Object = Nothing) As Integer
        ' Returns 0 on success or the trapped error number; the real results come back through the
        ' ByRef arguments after the dialog closes.
        On Error GoTo PROC_ERR
		' Security checks below run only when a collection is supplied; without one every control
		' stays visible.
		If Not IsNothing(SecurityLevels) Then m_SecurityLevels = CType(SecurityLevels, Collection)
		' A zero length keeps whatever length the field already holds.
		If vPasscodeLength <> 0 Then m_passcodeLen = vPasscodeLength
		mbChanged = bChangedStatus
		m_vResult = vresult
		m_vpresent = vpresent
		m_iTotalNoOfUsers = iTotalNoOfUsers
        ' Both flags must be stored before VBLM_SetProperties and the button handlers run, because
        ' they choose which message texts are used.
        m_bThroughComm = bThroughComm
        m_bThroughSIA = bThroughSIA
        Call VBLM_SetProperties()
		' Captions are set first, then the grid contents; InitTypes reads m_passcodeLen and
		' m_vResult stored above.
		Call InitTypes(vpresent)
		
		Dim lCtr As Short
		If Not IsNothing(SecurityLevels) Then
			Dim acItem As RpsTLB.ISecurity
			
			' Each item is checked, including the AuthorityLevel item itself; if the authority's
			' view or edit level is below any item's, OK, the grid, the three lists, the caption
			' and both options are hidden, leaving Cancel visible.
			For lCtr = 1 To m_SecurityLevels.Count
				acItem = m_SecurityLevels.Item(lCtr)
                If m_SecurityLevels.Item("AuthorityLevel").ViewLevel < acItem.ViewLevel Then
                    cmdOK.Visible = False
					fa.Visible = False
					lstExisting.Visible = False
					lstMatch.Visible = False
                    lstUnusable.Visible = False
					lblCaption.Visible = False
					optSave.Visible = False
                    optPlZeroSsave.Visible = False
				End If
				If (m_SecurityLevels.Item("AuthorityLevel").EditLevel < acItem.EditLevel) Then
                    cmdOK.Visible = False
					fa.Visible = False
					lstExisting.Visible = False
					lstMatch.Visible = False
                    lstUnusable.Visible = False
					lblCaption.Visible = False
					optSave.Visible = False
                    optPlZeroSsave.Visible = False
				End If
			Next 
		End If		
		' Blocks until a button handler calls Hide; m_iStatus is then read as the outcome.
		Me.ShowDialog()		
		bChangedStatus = m_iStatus
        Dim idx As Short
		' Copies 250 entries (indices 0 to 249) back, so the caller's arrays must hold at least
		' that many. Entered passcodes in vpresent are blanked after either OK choice but kept
		' after Cancel.
		For idx = 0 To 249
            vresult(idx) = m_vResult(idx)
			If m_iStatus = 1 Or m_iStatus = 2 Then vpresent(idx) = ""
		Next 
PROC_EXIT: 
		On Error Resume Next
		
		Exit Function
PROC_ERR: 
		Display = Err.Number
		Resume PROC_EXIT
		Resume 
	End Function
	
	
	
	Private Sub InitTypes(ByRef vpresent As Object)
		Dim lIdx As Short
		Dim iCnt As Short
		On Error Resume Next
		
		lblCaption.Text = GetMultiString(10722) & vbCrLf & GetMultiString(10723) & m_passcodeLen & "."
		
		' One grid row per user plus the header row 0.
		fa.Rows = m_iTotalNoOfUsers
		
		' Each list starts with a localised heading and a blank spacer line.
		With lstMatch
			.Items.Clear()
			.Items.Insert(0, GetMultiString(10713))
			.Items.Insert(1, " ")
		End With
		''vbLM_MTYPEMATCH
		With lstUnusable
			.Items.Clear()
			.Items.Insert(0, GetMultiString(10714)) ''vbLM_MTYPEUNUSABLE
			.Items.Insert(1, " ")
		End With
		''vbLM_COLUNUSABLE
		With lstExisting
			.Items.Clear()
			.Items.Add(GetMultiString(10715))
			.Items.Add(" ")
		End With
		' Grid row iCnt shows array entry iCnt - 1: column 0 holds the index, column 1 the
		' passcode.
		For iCnt = 1 To m_iTotalNoOfUsers - 1
			fa.TextMatrix(iCnt, 0) = iCnt - 1
			' Row 1 keeps its full text, in line with the separate length rules the edit handlers
			' apply to row 1; other rows are cut to m_passcodeLen characters.
			If iCnt = 1 Then
                fa.TextMatrix(iCnt, 1) = m_vResult(iCnt - 1)
			Else
                fa.TextMatrix(iCnt, 1) = Strings.Left(m_vResult(iCnt - 1), m_passcodeLen)
			End If
            ' Every row starts black and not bold; the checks below repaint the entries that were
            ' entered.
            Call SetFlexClrAliFont(ColorTranslator.ToOle(System.Drawing.Color.Black), False, 1, iCnt, 1)
            ' Example with m_passcodeLen 4: "12" is listed as unusable, painted blue and flagged
            ' in m_Unusable; "1234" is listed as a match, painted red and flagged in
            ' m_DuplicateCorrectColorStatus; "12345" is listed by its first four digits and
            ' painted red but not flagged.
            If vpresent(iCnt - 1) <> "" Then
                If Len(Strings.Left(vpresent(iCnt - 1), m_passcodeLen)) = m_passcodeLen Then
                    lstMatch.Items.Add(iCnt - 1 & "   : " & Strings.Left(vpresent(iCnt - 1), m_passcodeLen))
                End If
                fa.Select(iCnt, 1)
                If Len(vpresent(iCnt - 1)) < m_passcodeLen Then
                    m_Unusable(iCnt) = 1
                    lstUnusable.Items.Add(iCnt - 1 & "   : " & vpresent(iCnt - 1))
                    Call SetFlexClrAliFont(ColorTranslator.ToOle(System.Drawing.Color.Blue), True, 0, iCnt, 1)
                Else
                    Call SetFlexClrAliFont(ColorTranslator.ToOle(System.Drawing.Color.Red), True, 0, iCnt, 1)
                End If
                If Len(vpresent(iCnt - 1)) = m_passcodeLen Then
                    m_DuplicateCorrectColorStatus(iCnt) = 1
                End If
            End If
        Next

        ' Applies to the cell selected last.
        fa.CellAlignment = VSFlex8U.AlignmentSettings.flexAlignLeftCenter
		' If this changes the option's state, optSave_CheckedChanged runs and enables OK only when
		' no row is flagged.
		optSave.Checked = True
		On Error GoTo 0
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Dim answer As MsgBoxResult
		On Error Resume Next
        ' Asks for confirmation with wording chosen by the comm flag; only OK sets status 0 and
        ' hides the form, which returns control to Display.
        If m_bThroughComm = 1 Then ' this is through COMM.
            answer = MsgBox(GetMultiString(10730), MsgBoxStyle.OkCancel, GetMultiString(10729))
        Else

            answer = MsgBox(GetMultiString(10728), MsgBoxStyle.OkCancel, GetMultiString(10729))
        End If
		If answer = MsgBoxResult.Ok Then
			m_iStatus = 0
			Me.Hide()
		End If
        On Error GoTo 0
    End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim intStatus As Short
		On Error Resume Next
		
		' With the disable option checked, one of four confirmation messages is chosen by the comm
		' and SIA flags; the corrected-save option needs no confirmation.
		If optPlZeroSsave.Checked Then
            If m_bThroughComm = 1 Then
                If m_bThroughSIA = 1 Then
                    intStatus = MsgBox(GetMultiString(10733), MsgBoxStyle.OkCancel, GetMultiString(10729))
                Else

                    intStatus = MsgBox(GetMultiString(10734), MsgBoxStyle.OkCancel, GetMultiString(10729))
                End If
            Else
                If m_bThroughSIA = 1 Then
                    intStatus = MsgBox(GetMultiString(10735), MsgBoxStyle.OkCancel, GetMultiString(10729))
                Else
                    intStatus = MsgBox(GetMultiString(10736), MsgBoxStyle.OkCancel, GetMultiString(10729))
                End If
                End If
		Else
            ' 1 is the numeric value of MsgBoxResult.Ok, so both branches share the test below.
            intStatus = 1 'MsgBoxResult.Ok
		End If
		' Status 2 for the disable option and 1 for saving corrections; either makes Display blank
		' the entered passcodes.
		If intStatus = 1 Then
            If optPlZeroSsave.Checked = True Then
                m_iStatus = 2
            Else
                m_iStatus = 1
            End If

            Me.Hide()
        End If
        On Error GoTo 0
	End Sub
	
	Private Sub Form_Initialize_Renamed()
		On Error Resume Next
		
	End Sub
	
	Private Sub frmVerifyPasscodes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		
		On Error Resume Next
        ' Centres the form on the primary screen by converting sizes to twips and back; only X and
        ' Y are applied, so the size is unchanged.
        Me.SetBounds(CInt(Compatibility.VB6.TwipsToPixelsX((Compatibility.VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - Compatibility.VB6.PixelsToTwipsX(Me.Width)) / 2)), CInt(Compatibility.VB6.TwipsToPixelsY((Compatibility.VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - Compatibility.VB6.PixelsToTwipsY(Me.Height)) / 2)), 0, 0, System.Windows.Forms.BoundsSpecified.X Or System.Windows.Forms.BoundsSpecified.Y)
		
	End Sub
	
	Private Sub VBLM_SetProperties()
		' ********************************
		'PURPOSE: To initialize the MultiLingual variables.
		' ********************************
		
		On Error Resume Next
        Me.Text = GetMultiString(10717) ''vbLM_PASSCODEVERIFY
        cmdOK.Text = GetMultiString(101) 'OK
        cmdCancel.Text = GetMultiString(119) 'cancel
        optSave.Text = GetMultiString(10718) ''vbLM_CORRECTEDPASSCODES
        ' Display sets m_bThroughComm before it calls this, so the right text is chosen here.
        If m_bThroughComm = 1 Then
            optPlZeroSsave.Text = GetMultiString(10731) ''vbLM_DISABLEPASSCODE
        Else

            optPlZeroSsave.Text = GetMultiString(10732) ''vbLM_DISABLEPASSCODE
        End If
		lstMatch.Items.Clear()
        ' Fixes the grid at 3180 twips wide and gives each of the two columns a third of that
        ' width.
        fa.Width = Compatibility.VB6.TwipsToPixelsX(3180)
        fa.ColWidth(0) = Compatibility.VB6.PixelsToTwipsX(fa.Width) / 3
        fa.ColWidth(1) = Compatibility.VB6.PixelsToTwipsX(fa.Width) / 3
		fa.HighLight = VSFlex8U.ShowSelSettings.flexHighlightWithFocus
        ' TextArray(0) and (1) are the header cells of row 0.
        fa.TextArray(0) = GetMultiString(10720) ''vbLM_PASSCODESR 
        fa.TextArray(1) = GetMultiString(10721) ''vbLM_PASSCODESL
        Label1.Text = GetMultiString(10726) '' vbLM_UNUSABLEPASS)
        Label2.Text = GetMultiString(10727) '' vbLM_DUPL)
		On Error GoTo 0
	End Sub
	
	''' <summary>
	''' Checks a candidate passcode for the current grid row (fa.Row) against the other rows and
	''' lists any clashes in lstExisting. Returns 1 when there is no clash or the text is longer
	''' than the passcode length, 2 on a clash, and Nothing if an error is trapped; fa_AfterEdit and
	''' fa_KeyPressEdit act on these codes.
	''' </summary>
	Public Function ValidateSelection(ByRef EditedText As String) As Object
		Dim arrayDuress As Object
		Dim lRow As Short
		Dim lidx As Short
		Dim sValueDuress As Object
		Dim iiLen As Short
		On Error GoTo PROC_ERR
		
        ' Five neighbours of the text by its last digit; they are used only in the full-length
        ' branch.
        sValueDuress = CalculateDuressPasscode(EditedText, m_passcodeLen)
		
        arrayDuress = sValueDuress

        ' Shorter text gets a prefix check on rows other than 1: any other row whose passcode
        ' starts with the text is listed, so typing "12" while another row holds "1234" counts as
        ' a clash. Row 1 clashes only on an exact match.
        If Len(EditedText) < m_passcodeLen And Not (EditedText = "0" And Len(EditedText) = 3) Then
            lstExisting.Items.Clear()
            lstExisting.Items.Add(" ")
            bdirty = False
            ' The row being edited is skipped, so a passcode is never compared with itself.
            For lRow = 1 To fa.Rows - 1
                If lRow <> fa.Row Then
                    If fa.Row <> 1 Then
                        If EditedText <> "" Then
                            If EditedText = Strings.Left(fa.TextMatrix(lRow, 1), Len(EditedText)) Then
                                bdirty = True
                                lstExisting.Items.Add(fa.TextMatrix(lRow, 0) & "  : " & fa.TextMatrix(lRow, 1))
                            End If
                        End If
                    Else
                        If EditedText <> "" Then
                            If EditedText = fa.TextMatrix(lRow, 1) Then
                                bdirty = True
                                lstExisting.Items.Add(fa.TextMatrix(lRow, 0) & "  : " & fa.TextMatrix(lRow, 1))
                            End If
                        End If
                    End If
                End If
            Next 
            If bdirty = False Then
                lstExisting.Items.Insert(0, GetMultiString(10715))
                lstExisting.Items.Add(GetMultiString(10724))
                ValidateSelection = 1 ' as no duplicate found.
            Else
                If fa.Row <> 1 Then
                    lstExisting.Items.Insert(0, GetMultiString(10715))
                    lstExisting.Items.Add(" ")
                Else
                    lstExisting.Items.Insert(0, GetMultiString(10715))
                    MsgBox(GetMultiString(10725), MsgBoxStyle.OkOnly, GetMultiString(1860))
                    lstExisting.Items.Clear()
                    lstExisting.Items.Insert(0, GetMultiString(10715))
                    ValidateSelection = 2
                End If
                ' MsgBoxResult.Cancel has the value 2, so every clash in this branch returns 2,
                ' whether or not row 1 showed the message above.
                ValidateSelection = MsgBoxResult.Cancel ' as duplicate found.
            End If
        ElseIf Len(EditedText) = m_passcodeLen Then
            lstExisting.Items.Clear()

            lstExisting.Items.Insert(lstExisting.Items.Count, " ")
            Dim lPasscode As Short
            lPasscode = lstExisting.Items.Count
            bdirty = False
            For lRow = 1 To fa.Rows - 1
                If lRow <> fa.Row Then
                    For lidx = 0 To 4
                        If arrayDuress(lidx) = fa.TextMatrix(lRow, 1) Then
                            bdirty = True
                            lstExisting.Items.Add(fa.TextMatrix(lRow, 0) & "   : " & fa.TextMatrix(lRow, 1))
                            ' On a clash the edit box is put back to the value captured before
                            ' editing.
                            fa.EditText = CStr(gPrevValue)
                            fa.CellAlignment = VSFlex8U.AlignmentSettings.flexAlignLeftCenter
                            ' Exit For stops at the first matching neighbour, so each clashing row
                            ' is listed once.
                            Exit For
                        End If
                    Next lidx
                End If
            Next lRow
            If bdirty = False Then
                lstExisting.Items.Clear()
                lstExisting.Items.Insert(0, GetMultiString(10715))
                ' A full-length passcode with no clash clears the row's conflict flag, which later
                ' allows OK to be enabled.
                m_DuplicateCorrectColorStatus(fa.Row) = 0
                ValidateSelection = 1 ' as no duplicate found.

            Else
                lstExisting.Items.Insert(0, GetMultiString(10715))
                MsgBox(GetMultiString(10725), MsgBoxStyle.OkOnly, GetMultiString(1860))
                lstExisting.Items.Clear()
                lstExisting.Items.Insert(0, GetMultiString(10715))
                ValidateSelection = 2 ' as duplicate found.
            End If
        Else
            ' Text longer than the passcode length is accepted without comparison.
            ValidateSelection = 1
        End If
PROC_EXIT:
        On Error Resume Next

        Exit Function
PROC_ERR: 
        ' Shows the error number; the function then returns Nothing.
        MsgBox(Err.Number & "validateselection")
        Resume PROC_EXIT
        Resume
    End Function
    '--------------------------------------------------------------------------------
    'Purpose: Calculate the Duress passcodes for the passcode entered by user.
    '-------------------------------------------------------------------------------
    Public Function CalculateDuressPasscode(ByRef vNewValue As Object, Optional ByVal iLength As Short = 0) As Object
        ' Always five entries; they stay Nothing when the input is empty.
        Dim Duress(4) As String
        Dim Duresspass As Object
        Dim sSecondChar As String
        On Error GoTo PROC_ERR
        If Not vNewValue = "" Then
            ' The iLength argument is replaced by the input's own length, so the result depends
            ' only on the text.
            iLength = Len(vNewValue) ' 5
            ' Takes the final character of the input.
            sSecondChar = Mid(vNewValue, iLength, 1)
            ' Each case yields the prefix followed by d-2, d-1, d, d+1 and d+2, wrapped into 0 to
            ' 9, in that order. Example: "12340" gives 12348, 12349, 12340, 12341, 12342, and
            ' "12349" gives 12347, 12348, 12349, 12340, 12341.
            Select Case CShort(sSecondChar)
                Case 0
                    Duress(0) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) + 8)
                    Duress(1) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) + 9)
                    Duress(2) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) + 0)
                    Duress(3) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) + 1)
                    Duress(4) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) + 2)

                Case 1
                    Duress(0) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) + 8)
                    Duress(1) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) - 1)
                    Duress(2) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) + 0)
                    Duress(3) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) + 1)
                    Duress(4) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) + 2)
                Case 2 To 7
                    Duress(0) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) - 2)
                    Duress(1) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) - 1)
                    Duress(2) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) + 0)
                    Duress(3) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) + 1)
                    Duress(4) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) + 2)
                Case 8
                    Duress(0) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) - 2)
                    Duress(1) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) - 1)
                    Duress(2) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) + 0)
                    Duress(3) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) + 1)
                    Duress(4) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) - 8)

                Case 9
                    Duress(0) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) - 2)
                    Duress(1) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) - 1)
                    Duress(2) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) + 0)
                    Duress(3) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) - 9)
                    Duress(4) = Mid(vNewValue, 1, iLength - 1) & CStr(CShort(sSecondChar) - 8)
            End Select

        End If
        Duresspass = Compatibility.VB6.CopyArray(Duress)
PROC_EXIT: 
        On Error Resume Next
        CalculateDuressPasscode = Duresspass
        Exit Function
' An error, such as a non-digit final character in CShort, resumes at PROC_EXIT before Duresspass
' is set, so Nothing is returned.
PROC_ERR: 
        Resume PROC_EXIT
        Resume
    End Function

    Private Sub optPlZeroSsave_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optPlZeroSsave.CheckedChanged
        ' Selecting the disable option enables OK regardless of the flag arrays.
        If eventSender.Checked Then cmdOK.Enabled = True
    End Sub
	
	Private Sub optSave_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optSave.CheckedChanged
        Dim iCnt As Short
        ' Selecting the corrected-save option disables OK, copies grid column 1 into m_vResult,
        ' and re-enables OK only if no user row has a conflict or unusable flag.
        If eventSender.Checked Then
            cmdOK.Enabled = False
            bdirty = False
            For iCnt = 1 To m_iTotalNoOfUsers - 1
                If m_DuplicateCorrectColorStatus(iCnt) <> 0 Then bdirty = True
                If m_Unusable(iCnt) <> 0 Then bdirty = True
                m_vResult(iCnt - 1) = fa.TextMatrix(iCnt, 1)
            Next

            If Not bdirty Then cmdOK.Enabled = True
            If Not bdirty Then cmdOK.Enabled = True

        End If
    End Sub
	
	Function CheckNeighbour(ByRef vPrevPasscode As Object, ByRef iCurrentRow As Short) As Boolean
		Dim iRow As Short
		Dim iCnt As Short
		Dim ipos As Short
		
        Dim objNeighbour As clsNeighbour
		Dim vDuressPassCode As Object
		
		On Error GoTo PROC_ERR
		
        ' Re-examines the rows that were flagged because they neighboured the replaced passcode.
        ' Each such row stays red if it still neighbours another flagged row; otherwise its flag
        ' is cleared and it is painted black. The Boolean result is never assigned, so callers
        ' receive False.
        vDuressPassCode = CalculateDuressPasscode(vPrevPasscode, m_passcodeLen)
		m_NeighbourCol = New Collection
        Dim lCtr As Short
        Dim lIdx As Object
        objNeighbour = New clsNeighbour
        For iRow = 1 To fa.Rows - 1
            ' Only flagged rows other than the edited one are candidates; ipos counts every
            ' flagged row visited, which keeps the collection keys unique.
            If iRow <> iCurrentRow And m_DuplicateCorrectColorStatus(iRow) <> 0 Then
                For iCnt = 0 To 4
                    If vDuressPassCode(iCnt) = fa.TextMatrix(iRow, 1) Then
                        objNeighbour.vPasscode = fa.TextMatrix(iRow, 1)
                        objNeighbour.cRow = iRow
                        m_NeighbourCol.Add(objNeighbour, CStr(ipos))
                        ' A new object for each neighbour, so each collection entry keeps its own
                        ' row and passcode.
                        objNeighbour = New clsNeighbour
                        Exit For
                    End If
                Next
                ipos = ipos + 1
            End If
        Next

        ' Example: the old passcode 12345 was in row 3 and flagged row 5 holds 12346, so row 5 is
        ' collected. Its neighbours are 12344 to 12348; if flagged row 7 holds 12348, row 7 is
        ' repainted red and row 5 stays flagged, otherwise row 5 is cleared and turned black.
        For Each lIdx In m_NeighbourCol
            vDuressPassCode = CalculateDuressPasscode(lIdx.vPasscode, m_passcodeLen)
            Dim bSearchStarted As Boolean = False
            For lCtr = 1 To fa.Rows - 1
                If CObj(lCtr) <> lIdx.cRow Then
                    ' The Short flag is tested as a Boolean, so any nonzero value counts.
                    If m_DuplicateCorrectColorStatus(lCtr) Then
                        For iCnt = 0 To 4
                            If vDuressPassCode(iCnt) = fa.TextMatrix(lCtr, 1) Then
                                m_DuplicateCorrectColorStatus(lCtr) = 1
                                fa.Select(lCtr, 1, lCtr, 1)
                                fa.CellAlignment = VSFlex8U.AlignmentSettings.flexAlignLeftCenter
                                fa.CellForeColor = System.Drawing.Color.Red
                                bSearchStarted = True
                                Exit For
                            End If
                        Next
                    End If
                    ' Stops the row scan at the first supporting neighbour.
                    If bSearchStarted Then Exit For
                End If
            Next
            If Not bSearchStarted Then
                m_DuplicateCorrectColorStatus(lIdx.cRow) = 0
                fa.Select(lIdx.cRow, 1)
                fa.CellAlignment = VSFlex8U.AlignmentSettings.flexAlignLeftCenter
                fa.CellForeColor = System.Drawing.Color.Black
                fa.CellFontBold = False
            End If
            ' Clears the edited row's flag; this runs only when at least one neighbour was
            ' collected.
            m_DuplicateCorrectColorStatus(iCurrentRow) = 0


        Next

        m_NeighbourCol = Nothing
PROC_EXIT: 
        On Error Resume Next
        Exit Function
PROC_ERR: 
        MsgBox(Err.Number & "CheckNeighbour")
        Resume PROC_EXIT
        
		Resume 
	End Function
	
    Public Sub SetFlexClrAliFont(Optional ByRef Color As Integer = 0, Optional ByRef iCellFontBold As Boolean = False, Optional ByRef iAlignConstants As Integer = 0, Optional ByRef irow As Short = 0, Optional ByRef iCol As Short = 0)
        ' Selects one grid cell and sets its colour (an OLE colour value), alignment and bold
        ' state. Every parameter is a value type, so each IsNothing test is false and all four
        ' settings are applied on every call, defaults included.
        If Not IsNothing(irow) And Not IsNothing(iCol) Then
            fa.Select(irow, iCol)
        End If

        If Not IsNothing(Color) Then
            fa.CellForeColor = ColorTranslator.FromOle(Color)
        End If

        If Not IsNothing(iAlignConstants) Then
            fa.CellAlignment = iAlignConstants
        End If

        If Not IsNothing(iCellFontBold) Then
            fa.CellFontBold = iCellFontBold
        End If


    End Sub
	
	Private Sub fa_AfterEdit(ByVal sender As System.Object, ByVal e As AxVSFlex8U._IVSFlexGridEvents_AfterEditEvent) Handles fa.AfterEdit
		Dim lidx As Object
        Dim iCnt As Object
        Dim bcheck As Boolean
        Dim value As Object
        Dim ValidateCheck As Object

        Dim bCheckNeighbour As Boolean
		On Error GoTo ErrHandler
		
        ' Anything non-numeric is undone with a beep before any validation runs.
        If Not IsNumeric(fa.EditText) Then
            fa.CellAlignment = VSFlex8U.AlignmentSettings.flexAlignLeftCenter
            fa.TextMatrix(e.row, e.col) = gPrevValue
            Beep()
            Exit Sub
        End If
        Dim strpasscode As String
        ' The cell's stored text is validated here rather than the edit box; ValidateCheck steers
        ' the colouring further down.
        strpasscode = fa.TextMatrix(e.row, 1)
        ValidateCheck = ValidateSelection(strpasscode) ' COL 1 is Passcode column
        ' Row 1 has its own rules: a clash always restores the old value, and fewer than 3 digits
        ' also brings up the minimum-length message.
        If fa.Row = 1 Then
            If ValidateCheck = 2 Then
                If Len(fa.EditText) < 3 And fa.EditText <> "" Then
                    Beep()
                    fa.CellAlignment = VSFlex8U.AlignmentSettings.flexAlignLeftCenter
                    MsgBox(GetMultiString(10716), MsgBoxStyle.OkOnly, GetMultiString(1860)) ''vbLM_minpasscodelen
                    fa.TextMatrix(e.row, e.col) = CStr(gPrevValue)
                    lstExisting.Items.Clear()
                    lstExisting.Items.Add(GetMultiString(10715))
                Else
                    fa.CellAlignment = VSFlex8U.AlignmentSettings.flexAlignLeftCenter
                    fa.TextMatrix(e.row, e.col) = CStr(gPrevValue)
                    lstExisting.Items.Clear()
                    lstExisting.Items.Add(GetMultiString(10715))
                End If
            Else
                If Len(fa.EditText) < 3 And fa.EditText <> "" Then
                    Beep()
                    fa.CellAlignment = VSFlex8U.AlignmentSettings.flexAlignLeftCenter
                    MsgBox(GetMultiString(10716), MsgBoxStyle.OkOnly, GetMultiString(1860)) ''vbLM_minpasscodelen
                    fa.TextMatrix(e.row, e.col) = CStr(gPrevValue)
                    lstExisting.Items.Clear()
                    lstExisting.Items.Add(GetMultiString(10715))
                    Exit Sub
                Else
                    fa.CellFontBold = False
                    fa.CellAlignment = VSFlex8U.AlignmentSettings.flexAlignLeftCenter
                    fa.CellForeColor = System.Drawing.Color.Black
                End If
            End If
        End If
        
        'If the passcode is being entered to an empty cell, then it should have passcode len characters.
        If fa.EditText <> "" Then
            ' A passcode typed into an empty cell must be exactly m_passcodeLen long on ordinary
            ' rows; row 1 only needs at least 3 digits.
            If gPrevValue = "" And Not Val(Len(fa.EditText)) = m_passcodeLen Then
                If Not fa.Row = 1 Then
                    Beep()
                    MsgBox(GetMultiString(10716), MsgBoxStyle.OkOnly, GetMultiString(1860))
                    fa.CellAlignment = VSFlex8U.AlignmentSettings.flexAlignLeftCenter
                    fa.TextMatrix(fa.Row, fa.Col) = CStr(gPrevValue)
                    lstExisting.Items.Clear()
                    lstExisting.Items.Add(GetMultiString(10715))
                    Exit Sub
                Else
                    If fa.Row = 1 And Val(Len(fa.EditText)) < 3 Then
                        Beep()
                        MsgBox(GetMultiString(10716), MsgBoxStyle.OkOnly, GetMultiString(1860))
                        fa.CellAlignment = VSFlex8U.AlignmentSettings.flexAlignLeftCenter
                        fa.TextMatrix(e.row, e.col) = CStr(gPrevValue)
                        lstExisting.Items.Clear()
                        lstExisting.Items.Add(GetMultiString(10715))
                        Exit Sub
                    End If
                End If
            Else
                ' Changing an existing passcode on an ordinary row must also keep the exact
                ' length.
                If gPrevValue <> "" And Not Val(Len(fa.EditText)) = m_passcodeLen Then
                    If Not fa.Row = 1 Then
                        Beep()
                        MsgBox(GetMultiString(10716), MsgBoxStyle.OkOnly, GetMultiString(1860))
                        fa.CellAlignment = VSFlex8U.AlignmentSettings.flexAlignLeftCenter
                        fa.TextMatrix(e.row, e.col) = CStr(gPrevValue)
                        lstExisting.Items.Clear()
                        lstExisting.Items.Add(GetMultiString(10715))
                        Exit Sub
                    End If
                End If
            End If

            ' A real change drops this row's flags and lets CheckNeighbour release rows that
            ' clashed only with the old value.
            If gPrevValue <> "" And gPrevValue <> CStr(fa.EditText) Then
                m_DuplicateCorrectColorStatus(fa.Row) = 0
                m_Unusable(fa.Row) = 0
                ' The row number is passed as text; with Option Strict Off it converts to
                ' CheckNeighbour's Short parameter.
                value = CStr(fa.Row)

                bcheck = CheckNeighbour(gPrevValue, value)
                fa.Select(e.row, e.col)
                fa.CellFontBold = False
                fa.CellAlignment = VSFlex8U.AlignmentSettings.flexAlignLeftCenter
                fa.CellForeColor = System.Drawing.Color.Black
            End If
        Else
            'this condition will be used when the passcode is being erased .
            value = CStr(fa.Row)
            bcheck = CheckNeighbour(gPrevValue, value)
            m_Unusable(fa.Row) = 0
            lstExisting.Items.Clear()
            lstExisting.Items.Add(GetMultiString(10715))
            fa.Select(e.row, e.col)
            fa.CellFontBold = False
            fa.CellAlignment = VSFlex8U.AlignmentSettings.flexAlignLeftCenter
            fa.CellForeColor = System.Drawing.Color.Black

        End If

        ' Black, normal text only when validation passed and the row carries no flag.
        If ValidateCheck = 1 Then
            If Not (m_Unusable(fa.Row) <> 0 Or m_DuplicateCorrectColorStatus(fa.Row) <> 0) Then
                fa.CellFontBold = False
                fa.CellAlignment = VSFlex8U.AlignmentSettings.flexAlignLeftCenter
                fa.CellForeColor = System.Drawing.Color.Black
            End If
        Else
            ' Nothing means ValidateSelection trapped an error; the cell is reset unless the row
            ' is still flagged.
            If IsNothing(ValidateCheck) Then

                fa.CellAlignment = VSFlex8U.AlignmentSettings.flexAlignLeftCenter
                If m_DuplicateCorrectColorStatus(fa.Row) = 0 Then
                    fa.CellAlignment = VSFlex8U.AlignmentSettings.flexAlignLeftCenter
                End If
                If m_DuplicateCorrectColorStatus(fa.Row) = 0 Then
                    fa.CellForeColor = System.Drawing.Color.Black
                End If
                If m_DuplicateCorrectColorStatus(fa.Row) = 0 Then
                    fa.CellFontBold = False
                End If
            End If

        End If
        ' Edits outside the passcode column are always reverted.
        If fa.Col <> 1 Then
            fa.CellAlignment = VSFlex8U.AlignmentSettings.flexAlignLeftCenter
            fa.TextMatrix(e.row, e.col) = CStr(gPrevValue)
            lstExisting.Items.Clear()
            lstExisting.Items.Add(GetMultiString(10715))
            fa.TextMatrix(e.row, e.col) = CStr(gPrevValue)
        End If
        If ValidateCheck = 1 And Not fa.Row = 1 Then
            lstMatch.Items.Clear()
            lstMatch.Items.Insert(0, GetMultiString(10713))
            lstMatch.Items.Add("")
            lstUnusable.Items.Clear()
            lstUnusable.Items.Insert(0, GetMultiString(10714))
            lstUnusable.Items.Add("")
        End If
        
        ' Both lists are rebuilt from the flag arrays after each edit, so they reflect the current
        ' flags.
        lstMatch.Items.Clear()
        lstMatch.Items.Insert(0, GetMultiString(10713))
        lstMatch.Items.Add("")
        lstUnusable.Items.Clear()
        lstUnusable.Items.Insert(0, GetMultiString(10714))
        lstUnusable.Items.Add("")

        ' Also copies every user row into m_vResult; OK is enabled when no row is flagged, but
        ' this handler never disables it.
        For lidx = 1 To m_iTotalNoOfUsers - 1
            If m_DuplicateCorrectColorStatus(lidx) <> 0 Then
                bCheckNeighbour = True
                lstMatch.Items.Add(fa.TextMatrix(lidx, 0) & "   : " & fa.TextMatrix(lidx, 1))
            End If
            If m_Unusable(lidx) <> 0 Then
                bCheckNeighbour = True
                lstUnusable.Items.Add(fa.TextMatrix(lidx, 0) & "   : " & fa.TextMatrix(lidx, 1))
            End If

            m_vResult(lidx - 1) = fa.TextMatrix(lidx, 1)
        Next

        If Not bCheckNeighbour Then cmdOK.Enabled = True
PROC_EXIT: 
        On Error Resume Next
        Exit Sub
ErrHandler: 
        MsgBox(Err.Description & " after edit ")
        Resume PROC_EXIT
        Resume			
	End Sub
	
	Private Sub fa_BeforeEdit(ByVal sender As System.Object, ByVal e As AxVSFlex8U._IVSFlexGridEvents_BeforeEditEvent) Handles fa.BeforeEdit
		On Error GoTo ErrHandler
		' Records the value before editing for restoring and for CheckNeighbour, and marks in
		' sTemp a non-empty value of the wrong length; editing any column other than 1 is
		' cancelled.
		gPrevValue = fa.TextMatrix(fa.Row, fa.Col)
		If Not Len(fa.TextMatrix(fa.Row, fa.Col)) = m_passcodeLen And fa.TextMatrix(fa.Row, fa.Col) <> "" Then
			sTemp = "present"
		Else
			sTemp = ""
		End If
		If fa.Col <> 1 Then e.cancel = True
PROC_EXIT: 
		On Error Resume Next
		Exit Sub
ErrHandler: 
		MsgBox(Err.Number)
		Resume PROC_EXIT
		Resume 
	End Sub


    Private Sub fa_ClickEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fa.ClickEvent
        ' Clicking a passcode cell does the same capture as fa_BeforeEdit, resets the clash list
        ' for a short entry, and opens the editor at once.
        If fa.Col = 1 Then
            gPrevValue = fa.TextMatrix(fa.Row, fa.Col)
            If Not Len(fa.TextMatrix(fa.Row, fa.Col)) = m_passcodeLen And fa.TextMatrix(fa.Row, fa.Col) <> "" Then
                sTemp = "present"
            Else
                sTemp = ""
            End If
            If Len(fa.TextMatrix(fa.Row, fa.Col)) < m_passcodeLen And fa.TextMatrix(fa.Row, fa.Col) <> "" Then
                lstExisting.Items.Clear()
                lstExisting.Items.Add(GetMultiString(10715))
            End If
            fa.EditCell()
        End If
    End Sub
	
	Private Sub fa_DblClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fa.DblClick
        ' Moves the selection to the cell under the mouse and edits it if it is in the passcode
        ' column.
        fa.Select(fa.MouseRow, fa.MouseCol)
        If fa.Col = 1 Then
            fa.EditCell()

        End If
        fa.Select(fa.MouseRow, fa.MouseCol)
    End Sub
	
	Private Sub fa_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxVSFlex8U._IVSFlexGridEvents_KeyDownEvent) Handles fa.KeyDownEvent
		If fa.Col = 1 Then
			' Keeps the selection on the current passcode cell as keys are pressed.
			fa.Select(fa.Row, fa.Col)
		End If
		
	End Sub
	
	Private Sub fa_KeyDownEdit(ByVal sender As System.Object, ByVal e As AxVSFlex8U._IVSFlexGridEvents_KeyDownEditEvent) Handles fa.KeyDownEdit
		If fa.Col = 1 Then
			' Re-selects the edited cell and keeps the editor open while keys are pressed in it.
			fa.Select(e.row, e.col)
			fa.EditCell()
		End If
	End Sub
	
	Private Sub fa_KeyPressEvent(ByVal sender As System.Object, ByVal e As AxVSFlex8U._IVSFlexGridEvents_KeyPressEvent) Handles fa.KeyPressEvent
        fa.Editable = True
	End Sub
	
    Private Sub fa_KeyPressEdit(ByVal sender As System.Object, ByVal e As AxVSFlex8U._IVSFlexGridEvents_KeyPressEditEvent) Handles fa.KeyPressEdit
        Dim ValueType As Short
        Dim strpasscode As String
        On Error GoTo ErrHandler

        ' A key that would put a dot into the text is dropped.
        If InStr(fa.EditText & Chr(e.keyAscii), ".") <> 0 Then
            e.keyAscii = 0
            Exit Sub
        End If

        ' Keys whose codes equal Keys.Back or Keys.Delete skip the digit filter.
        If Not (e.keyAscii = System.Windows.Forms.Keys.Back Or e.keyAscii = System.Windows.Forms.Keys.Delete) Then
            If e.keyAscii < Asc("0") Or e.keyAscii > Asc("9") Or e.keyAscii = 32 Then
                ' Non-digits become code 0 (Val of an empty string), which drops the key.
                e.keyAscii = Val("")
                Exit Sub
            Else
                ' Length cap: ordinary rows stop at m_passcodeLen digits, while row 1 stops once
                ' it has both m_passcodeLen and 6 digits, so with a length of 4 row 1 takes up to
                ' 6 digits.
                If Len(fa.EditText) >= m_passcodeLen Then
                    If fa.Row <> 1 Then
                        e.keyAscii = 0
                        Exit Sub
                    Else
                        If Len(fa.EditText) >= 6 Then
                            e.keyAscii = 0
                            Exit Sub
                        End If
                    End If
                End If
            End If
        End If

        ' When the cell began with a non-empty value of the wrong length, growing it past
        ' m_passcodeLen on an ordinary row restores the old value.
        If sTemp <> "" And Val(Len(fa.EditText & Chr(e.keyAscii))) > m_passcodeLen And Not e.keyAscii = System.Windows.Forms.Keys.Back Then
            If Not fa.Row = 1 Then
                Beep()
                e.keyAscii = 0
                fa.CellAlignment = VSFlex8U.AlignmentSettings.flexAlignLeftCenter
                fa.TextMatrix(e.row, e.col) = CStr(gPrevValue)
                lstExisting.Items.Clear()
                lstExisting.Items.Add(GetMultiString(10715))
                Exit Sub
            End If
        End If
        ' Ordinary rows validate the text as it will be after this key: one character more, or one
        ' fewer for backspace.
        If Not fa.Row = 1 Then
            If Not e.keyAscii = System.Windows.Forms.Keys.Back Then
                strpasscode = fa.EditText & Chr(e.keyAscii)
                ValueType = ValidateSelection(strpasscode)
            Else
                If Len(fa.EditText) <> 0 Then
                    If Not IsNumeric(fa.EditText) Then
                        fa.CellAlignment = VSFlex8U.AlignmentSettings.flexAlignLeftCenter
                        fa.TextMatrix(e.row, e.col) = CStr(gPrevValue)
                        Beep()
                        Exit Sub
                    End If
                    strpasscode = Strings.Left(fa.EditText, Len(fa.EditText) - 1)
                    ValueType = ValidateSelection(strpasscode)
                End If
            End If
        End If
        ' Code 1 writes the new text into the cell and code 2 restores gPrevValue; on row 1
        ' ValueType stays 0, so neither happens.
        If ValueType = 1 Then
            fa.TextMatrix(fa.Row, fa.Col) = fa.EditText & Chr(e.keyAscii)
            fa.CellAlignment = VSFlex8U.AlignmentSettings.flexAlignLeftCenter
        Else
            If ValueType = 2 Then
                fa.TextMatrix(fa.Row, fa.Col) = CStr(gPrevValue)
                fa.CellAlignment = VSFlex8U.AlignmentSettings.flexAlignLeftCenter
            End If
        End If


PROC_EXIT:
        On Error Resume Next
        Exit Sub
ErrHandler:
        MsgBox(Err.Number & " keypressedit ")
        Resume PROC_EXIT
        Resume

    End Sub

    Private Sub fa_SelChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fa.SelChange
        ' Moving onto the passcode column makes the grid editable and sets that cell's alignment
        ' to general.
        If fa.Col = 1 Then
            fa.Select(fa.Row, fa.Col)
            fa.Editable = True

            fa.CellAlignment = VSFlex8U.AlignmentSettings.flexAlignGeneral
        End If
    End Sub
	
	''' <summary>
	''' Set from Display's optional arguments; the value 1 selects the comm or SIA wording of the
	''' messages.
	''' </summary>
	Dim m_bThroughComm As Short
	Dim m_bThroughSIA As Short
    ''' <summary>
    ''' Set by fa_BeforeEdit and fa_ClickEvent; "present" marks a cell that started with a non-empty
    ''' value of a length other than m_passcodeLen, which fa_KeyPressEdit checks.
    ''' </summary>
    Dim sTemp As String
	
End Class
