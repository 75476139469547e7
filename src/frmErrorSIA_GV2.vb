' Shows a modal dialog that lists flagged parameter values in a grid, with each value's allowed
' range and default, and returns whether the user chose to ignore, accept or cancel. Display is
' the entry point: it applies the security levels, fills the per-parameter table through
' Initialize_Value, maps each incoming item number to a table row by its value Mod 100, fills the
' grid and blocks on ShowDialog. The button handlers set m_iAccept and hide the form, and Display
' reads m_iAccept once ShowDialog returns. While the dialog is open, the BeforeEdit, KeyPressEdit
' and AfterEdit grid events guard edits through IsValid and IsWithinRange. Both of those find a
' row's parameter through GetItemNofromRowNo and vItemValArray, and gPrevVal holds the pre-edit
' text so a rejected edit can be put back.
Imports Microsoft.VisualBasic.Compatibility

Friend Class frmErrorSIA_GV2
	' VB6's key codes, which the key check compares typed characters with.
	Private Const vbKeyBack As Short = 8
	Private Const vbKeyReturn As Short = 13
	Private Const vbKeyEscape As Short = 27
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		' The new instance becomes the shared default in two cases: DefInstance is constructing
		' it, or this form's type declares the assembly entry point. A failure in the reflection
		' check only leaves the default unset.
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
		' Runs after InitializeComponent because it writes headers and widths into VSFlexGrid,
		' which must already exist.
		Form_Initialize_Renamed()
	End Sub

    Private Shared m_vb6FormDefInstance As frmErrorSIA_GV2
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmErrorSIA_GV2
        Get
            ' A disposed default is replaced. The flag is raised around construction so the
            ' constructor registers the new object as the default.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmErrorSIA_GV2()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmErrorSIA_GV2)
            m_vb6FormDefInstance = value
        End Set
    End Property
#End Region
	
    ''' <summary>
    ''' Set by Display from its argument, then read both by position and by the "AuthorityLevel"
    ''' key.
    ''' </summary>
    Private m_SecurityLevels As Collection
	''' <summary>
	''' Holds 14 entries. Initialize_Value fills indexes 1 to 13, which match the parameter numbers
	''' chosen in Display and GetItemNofromRowNo. Index 0 keeps its constructed state.
	''' </summary>
	Private clsErrorDetails() As clsErrorMessageGV2 = Enumerable.Range(0, 14).Select(Function(i) New clsErrorMessageGV2).ToArray()
	''' <summary>
	''' Cell text captured in BeforeEdit and written back when AfterEdit or IsWithinRange rejects
	''' the edit.
	''' </summary>
	Private gPrevVal As Object
	''' <summary>
	''' Column order matches the header list in Form_Initialize_Renamed and the tab-separated fields
	''' that Display builds for each row.
	''' </summary>
	Private Enum eColID
		colNAME = 0
		colNUMBER = 1
		colPRESENTVAL = 2
		colSIARANGEMIN = 3
		colSIARANGEMAX = 4
		colDESIREDVAL = 5
	End Enum
	
	''' <summary>
	''' 0 means cancel, 1 ignore, 2 accept, and Display returns it. It stays 0 unless a button
	''' handler sets it.
	''' </summary>
	Private m_iAccept As Short
	Private m_PanelType As ePanelType
    ''' <summary>
    ''' Element 0 holds a copy of the item numbers and element 1 a copy of the values. Grid row r
    ''' belongs to index r - 1.
    ''' </summary>
    Private vItemValArray(2) As Object
    Private gThroughComm As Boolean

	''' <summary>
	''' Fills captions and table rows 1 to 13. Display calls it after setting m_PanelType because
	''' row 4's maximum depends on the panel type. Rows holding GetMultiString(10697) or "-" as
	''' range and default are the ones BeforeEdit refuses to edit.
	''' </summary>
	Private Sub Initialize_Value()
		btnAcceptChanges.Text = GetMultiString(10680)
		Me.Text = GetMultiString(10681)
		grpErrorDetails.Text = GetMultiString(10682)
		lblUserWarning.Text = GetMultiString(10683)
		OptIgnore.Text = GetMultiString(10684)
		OptAccept.Text = GetMultiString(10685)
		
		clsErrorDetails(1).ParameterName = GetMultiString(10686)
		clsErrorDetails(2).ParameterName = GetMultiString(10687)
		clsErrorDetails(3).ParameterName = GetMultiString(10688)
		clsErrorDetails(4).ParameterName = GetMultiString(10689)
		clsErrorDetails(5).ParameterName = GetMultiString(10690)
		clsErrorDetails(6).ParameterName = GetMultiString(10691)
		clsErrorDetails(7).ParameterName = GetMultiString(10692)
		clsErrorDetails(8).ParameterName = GetMultiString(10693)
		clsErrorDetails(9).ParameterName = GetMultiString(10694)
		clsErrorDetails(10).ParameterName = GetMultiString(10695)
		clsErrorDetails(11).ParameterName = GetMultiString(10696)
		clsErrorDetails(12).ParameterName = GetMultiString(10739)
		clsErrorDetails(13).ParameterName = GetMultiString(10740)
		' Row 1, for example, ends up with range 60 to 255 and default 60. IsWithinRange
		' additionally requires a multiple of 5 for rows 1 and 5.
		clsErrorDetails(1).SIARangeMax = 255
		clsErrorDetails(2).SIARangeMax = 90
		clsErrorDetails(3).SIARangeMax = 3
		clsErrorDetails(4).SIARangeMax = PopulatePanelRelatedData(m_PanelType, "SIARangeMax")
		clsErrorDetails(5).SIARangeMax = 240
		clsErrorDetails(6).SIARangeMax = 45
		clsErrorDetails(7).SIARangeMax = 2
		clsErrorDetails(8).SIARangeMax = GetMultiString(10697)
		clsErrorDetails(9).SIARangeMax = GetMultiString(10697)
		clsErrorDetails(10).SIARangeMax = 6
		clsErrorDetails(11).SIARangeMax = GetMultiString(10697)
		clsErrorDetails(12).SIARangeMax = "-"
		clsErrorDetails(13).SIARangeMax = "-"
		
		clsErrorDetails(1).SIARangeMin = 60
		clsErrorDetails(2).SIARangeMin = 6
		clsErrorDetails(3).SIARangeMin = 3
		clsErrorDetails(4).SIARangeMin = 1
		clsErrorDetails(5).SIARangeMin = 30
		clsErrorDetails(6).SIARangeMin = 15
		clsErrorDetails(7).SIARangeMin = 1
		clsErrorDetails(8).SIARangeMin = GetMultiString(10697)
		clsErrorDetails(9).SIARangeMin = GetMultiString(10697)
		clsErrorDetails(10).SIARangeMin = 3
		clsErrorDetails(11).SIARangeMin = GetMultiString(10697)
		clsErrorDetails(12).SIARangeMin = "-"
		clsErrorDetails(13).SIARangeMin = "-"
		
		clsErrorDetails(1).DefaultVal = 60
		clsErrorDetails(2).DefaultVal = 6
		clsErrorDetails(3).DefaultVal = 3
		clsErrorDetails(4).DefaultVal = "A"
		clsErrorDetails(5).DefaultVal = 30
		clsErrorDetails(6).DefaultVal = 30
		clsErrorDetails(7).DefaultVal = 1
		clsErrorDetails(8).DefaultVal = GetMultiString(10697)
		clsErrorDetails(9).DefaultVal = GetMultiString(10697)
		clsErrorDetails(10).DefaultVal = 4
		clsErrorDetails(11).DefaultVal = GetMultiString(10697)
		clsErrorDetails(12).DefaultVal = "-"
		clsErrorDetails(13).DefaultVal = "-"
		
		' IsValid checks each typed key against these lists. An empty list rejects every key
		' except the three control keys.
		clsErrorDetails(1).AllowedCharacters = "1234567890"
		clsErrorDetails(2).AllowedCharacters = "1234567890"
		clsErrorDetails(3).AllowedCharacters = "1234567890"
		clsErrorDetails(4).AllowedCharacters = "1234567890ABC"
		clsErrorDetails(5).AllowedCharacters = "1234567890"
		clsErrorDetails(6).AllowedCharacters = "1234567890"
		clsErrorDetails(7).AllowedCharacters = "1234567890"
		clsErrorDetails(8).AllowedCharacters = ""
		clsErrorDetails(9).AllowedCharacters = ""
		clsErrorDetails(10).AllowedCharacters = "1234567890"
		clsErrorDetails(11).AllowedCharacters = ""
		clsErrorDetails(12).AllowedCharacters = ""
		clsErrorDetails(13).AllowedCharacters = ""
		
		' Display appends this text to the max column, so row 1 shows "255 (Increments of 5
		' only)".
		clsErrorDetails(1).AllowedString = " (Increments of 5 only)"
		clsErrorDetails(2).AllowedString = ""
		clsErrorDetails(3).AllowedString = ""
		clsErrorDetails(4).AllowedString = " A,B,C"
		clsErrorDetails(5).AllowedString = " (Increments of 5 only)"
		clsErrorDetails(6).AllowedString = ""
		clsErrorDetails(7).AllowedString = ""
		clsErrorDetails(8).AllowedString = ""
		clsErrorDetails(9).AllowedString = ""
		clsErrorDetails(10).AllowedString = ""
		clsErrorDetails(11).AllowedString = ""
		clsErrorDetails(12).AllowedString = ""
		clsErrorDetails(13).AllowedString = ""
	End Sub
	
	''' <summary>
	''' Hide ends the ShowDialog call in Display. If neither option is checked, m_iAccept keeps its
	''' value but the form still closes.
	''' </summary>
	Private Sub btnAcceptChanges_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnAcceptChanges.Click
		If OptIgnore.Checked Then
			Call MsgBox(GetMultiString(10698), MsgBoxStyle.OkOnly, GetMultiString(10699))
			m_iAccept = 1
		ElseIf OptAccept.Checked Then 
			Call MsgBox(GetMultiString(10700), MsgBoxStyle.OkOnly, GetMultiString(10699))
			m_iAccept = 2
		Else
			'Don't Know the state
			'Do Nothing
		End If
		Me.Hide()
	End Sub
	
	''' <summary>
	''' The prompt text depends on gThroughComm. Only a Yes answer sets the cancel result and
	''' closes, and No leaves the dialog open.
	''' </summary>
	Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
		Dim eResult As MsgBoxResult
        If Not gThroughComm Then
            eResult = MsgBox(GetMultiString(10728), MsgBoxStyle.YesNo, GetMultiString(10699))
        Else
            eResult = MsgBox(GetMultiString(10730), MsgBoxStyle.YesNo, GetMultiString(10699))
        End If
		If eResult = MsgBoxResult.Yes Then
			m_iAccept = 0
			Me.Hide()
		End If
	End Sub

    ''' <summary>
    ''' Writes header row 0 and sets the width and alignment of all six columns from three parallel
    ''' arrays indexed by column.
    ''' </summary>
    Private Sub Form_Initialize_Renamed()
		Dim szaHeader As Object
		Dim iaColWidth As Object
		Dim iaColalignment As Object
		Dim sIndex As Short
		
		szaHeader = New Object() {GetMultiString(10701), GetMultiString(10702), GetMultiString(10703), GetMultiString(10704), GetMultiString(10705), GetMultiString(10706)}
		
		iaColWidth = New Object() {2700, 1300, 1300, 1800, 2200, 1600}
		
		iaColalignment = New Object() {VSFlex8U.AlignmentSettings.flexAlignLeftCenter, VSFlex8U.AlignmentSettings.flexAlignLeftCenter, VSFlex8U.AlignmentSettings.flexAlignLeftCenter, VSFlex8U.AlignmentSettings.flexAlignLeftCenter, VSFlex8U.AlignmentSettings.flexAlignLeftCenter, VSFlex8U.AlignmentSettings.flexAlignLeftCenter}
		
		With VSFlexGrid
			For sIndex = 0 To 5
				.set_TextMatrix(0, sIndex, szaHeader(sIndex))
				.set_ColAlignment(sIndex, iaColalignment(sIndex))
				.set_ColWidth(sIndex, iaColWidth(sIndex))
			Next sIndex
		End With
		
' Normal flow falls through here and leaves the sub.
eh_exit:
		On Error Resume Next
		Exit Sub
eh: 
		With gErrObj
			.Add(Err.Number, , , , Today, TimeOfDay, , , "Form_Initialize()", , , , , gWarningLevel)
			.AddlText = ""
			.MsgBox_Renamed()
			.LogError()
			.Clear()
		End With
		Resume eh_exit
		Resume
	End Sub
	
	''' <summary>
	''' Returns m_iAccept. When the result is 2, the edited desired values are also written back
	''' into the caller's vValue array.
	''' </summary>
	Public Function Display(ByRef vItemNo() As Object, ByRef vValue() As Object, ByRef SecurityLevels As Object, ByRef ePanelType As Short, ByRef bThroughComm As Boolean) As Integer
        On Error GoTo eh
        m_SecurityLevels = SecurityLevels
			
		Dim szMessage As String
		Dim dStart As Object
		Dim iSIAItemNo As Short
		Dim iItemNo As Short
		Dim uStart As Short
		Dim PanelSec As Short
		Dim TempLevel As NET_RpsTLB.ISecurity
		Dim szAllowed As String
		Dim bFind As Boolean

		' Each security entry is compared with the "AuthorityLevel" entry. A lower authority
		' ViewLevel hides the editing controls, and a lower EditLevel disables them. The authority
		' entry compared with itself changes nothing.
		For dStart = 1 To m_SecurityLevels.Count
			TempLevel = m_SecurityLevels.Item(dStart)
			If m_SecurityLevels("AuthorityLevel").ViewLevel < TempLevel.ViewLevel Then
				grpErrorDetails.Visible = False
				btnAcceptChanges.Visible = False
				lblUserWarning.Visible = False
				OptAccept.Visible = False
				OptIgnore.Visible = False
				VSFlexGrid.Visible = False
			End If

			If m_SecurityLevels("AuthorityLevel").EditLevel < TempLevel.EditLevel Then
				grpErrorDetails.Enabled = False
				btnAcceptChanges.Enabled = False
				lblUserWarning.Enabled = False
				OptAccept.Enabled = False
				OptIgnore.Enabled = False
				VSFlexGrid.Enabled = False
			End If
		Next dStart

        ' Must precede Initialize_Value, which reads m_PanelType for row 4's range.
        m_PanelType = ePanelType
		gThroughComm = bThroughComm
        Initialize_Value() 

        ' Works on copies so the display substitutions below leave the caller's arrays untouched
        ' until an accepted result.
        vItemValArray(0) = VB6.CopyArray(vItemNo)
        vItemValArray(1) = VB6.CopyArray(vValue)

        ' Loops below assume vItemNo has at least as many elements as vValue.
        PanelSec = UBound(vValue)

		For dStart = 0 To PanelSec
            bFind = True
			' The last two digits pick the parameter and the hundreds give its number. For 229, 29
			' selects row 1 and (229 - 29) / 100 + 1 = 3. For case 22, 222 / 100 = 2.22 becomes 2
			' on assignment to Short.
			Select Case vItemValArray(0)(dStart) Mod 100
				Case 29
					iSIAItemNo = 1
					iItemNo = (vItemValArray(0)(dStart) - 29) / 100 + 1
				Case 27
					iSIAItemNo = 2
					iItemNo = (vItemValArray(0)(dStart) - 27) / 100 + 1
				Case 37
					iSIAItemNo = 4
					iItemNo = (vItemValArray(0)(dStart) - 37) / 100 + 1
				Case 22
					iSIAItemNo = 5
					iItemNo = vItemValArray(0)(dStart) / 100
				Case 7
					iSIAItemNo = 3
					iItemNo = 0
				Case 54
					iSIAItemNo = 6
					iItemNo = 0
				Case 53
					iSIAItemNo = 7
					iItemNo = 0
				Case 63
					iSIAItemNo = 8
					iItemNo = (vItemValArray(0)(dStart) - 63) / 100 + 1
					' Only the displayed value is replaced with a fixed text. These rows carry
					' GetMultiString(10697) as range and default, so they cannot be edited.
					vItemValArray(1)(dStart) = GetMultiString(10707)
				Case 64
					iSIAItemNo = 9
					iItemNo = (vItemValArray(0)(dStart) - 64) / 100 + 1
					vItemValArray(1)(dStart) = GetMultiString(10707)
				Case 52
					iSIAItemNo = 10
					iItemNo = 0
					vItemValArray(1)(dStart) = GetMultiString(10712)
				Case 55
					iSIAItemNo = 11
					iItemNo = 0
					vItemValArray(1)(dStart) = GetMultiString(10707)
				Case 17
					iSIAItemNo = 12
					iItemNo = 0
					' Values 1 and 2 are shown as "E" and "P", and any other value is shown as it
					' is.
					If vItemValArray(1)(dStart) = 1 Then
						vItemValArray(1)(dStart) = "E"
					ElseIf vItemValArray(1)(dStart) = 2 Then
						vItemValArray(1)(dStart) = "P"
					End If
				Case 19
					iSIAItemNo = 13
					iItemNo = 0
					If vItemValArray(1)(dStart) = 1 Then
						vItemValArray(1)(dStart) = "E"
					ElseIf vItemValArray(1)(dStart) = 2 Then
						vItemValArray(1)(dStart) = "P"
					End If
				Case Else
					bFind = False
			End Select

            ' When no case matched, iSIAItemNo keeps its earlier value. Only the allowed text is
            ' read from it, and no row is added.
            szAllowed = clsErrorDetails(iSIAItemNo).AllowedString
            If bFind Then
				If iItemNo = 0 Then
					' Tab-separated fields fill the columns in eColID order. Parameters without a
					' number show "N/A" in the number column.
					szMessage = clsErrorDetails(iSIAItemNo).ParameterName & vbTab & "N/A" & vbTab & vItemValArray(1)(dStart) & vbTab & clsErrorDetails(iSIAItemNo).SIARangeMin & vbTab & clsErrorDetails(iSIAItemNo).SIARangeMax & szAllowed & vbTab & clsErrorDetails(iSIAItemNo).DefaultVal
				Else
					szMessage = clsErrorDetails(iSIAItemNo).ParameterName & vbTab & iItemNo & vbTab & vItemValArray(1)(dStart) & vbTab & clsErrorDetails(iSIAItemNo).SIARangeMin & vbTab & clsErrorDetails(iSIAItemNo).SIARangeMax & szAllowed & vbTab & clsErrorDetails(iSIAItemNo).DefaultVal
				End If
				' Inserts at index dStart + 1, matching the Row - 1 lookup in GetItemNofromRowNo.
				VSFlexGrid.AddItem(szMessage, dStart + 1)
			End If
		Next dStart
			
		' After the loop dStart is PanelSec + 1. With three values, uStart is 4, so rows from 4 on
		' are removed and the header plus three data rows remain.
		uStart = dStart + 1
		Do While VSFlexGrid.Rows > uStart
			VSFlexGrid.RemoveItem(uStart)
		Loop 
			
		' Blocks until a button handler hides the form.
		ShowDialog()
			
		' Converts the desired text back to numbers: the fixed text becomes 1, A/B/C become
		' 253/254/255 in either case, and "-" becomes 0. Numeric text is kept and copied into
		' vValue. For any other result, vValue is left unchanged.
		If m_iAccept = 2 Then
            For dStart = 0 To PanelSec
                Select Case VSFlexGrid.get_TextMatrix(dStart + 1, 5)
                    Case GetMultiString(10697)
                        VSFlexGrid.set_TextMatrix(dStart + 1, 5, 1)
                    Case "A", "a"
                        VSFlexGrid.set_TextMatrix(dStart + 1, 5, 253)
                    Case "B", "b"
                        VSFlexGrid.set_TextMatrix(dStart + 1, 5, 254)
                    Case "C", "c"
                        VSFlexGrid.set_TextMatrix(dStart + 1, 5, 255)
                    Case "-"
                        VSFlexGrid.set_TextMatrix(dStart + 1, 5, 0)
                    Case Else
                        ' Do Nothing
                End Select
                vValue(dStart) = VSFlexGrid.get_TextMatrix(dStart + 1, 5)
            Next dStart
		End If
			
		Display = m_iAccept
' Reached both on normal completion and after the error handler.
eh_exit:
		On Error Resume Next
        Close()
        Exit Function
' Logs and shows the error through gErrObj. If the error happens before the result is assigned,
' Display returns 0.
eh:
		With gErrObj
			.Add(Err.Number, , , , Today, TimeOfDay, , , "Form_Initialize()", , , , , gWarningLevel)
			.AddlText = ""
			.MsgBox_Renamed()
			.LogError()
			.Clear()
		End With
		Resume eh_exit
		Resume
	End Function


    ''' <summary>
    ''' Only "SIARangeMax" for the three listed panel types sets a result. Any other input returns
    ''' Nothing.
    ''' </summary>
    Private Function PopulatePanelRelatedData(ByRef PanelType As ePanelType, ByRef sParameter As String) As String
        Select Case sParameter
            Case "SIARangeMax"
                Select Case PanelType
                    Case ePanelType.pnl9412GV2
                        PopulatePanelRelatedData = "128"
                    Case ePanelType.pnl7412GV2
                        PopulatePanelRelatedData = "64"
                    Case ePanelType.pnl7212GV2
                        PopulatePanelRelatedData = "24"
                End Select
            Case Else

        End Select
    End Function
	
	''' <summary>
	''' A value of -1 for either bound means no check. A format error shows its own message,
	''' restores gPrevVal and returns True, so AfterEdit adds no second message. Range failures, and
	''' non-numeric text outside row 4, return False. For row 1, "62" fails the multiple-of-5 check,
	''' while "250" passes the 60 to 255 range.
	''' </summary>
	Public Function IsWithinRange(ByVal szNumber As String, ByVal Row As Integer, ByVal Col As Integer, Optional ByRef lMinValue As Integer = - 1, Optional ByRef lMaxValue As Integer = - 1) As Boolean
        On Error Resume Next
        Dim sItemNo As Short
		Dim bIsValid As Boolean
		
		sItemNo = GetItemNofromRowNo(Row)
        bIsValid = True
        ' Row 4 accepts a single letter A, B or C, or any numeric text. "AB" fails.
        If sItemNo = 4 Then
			Select Case UCase(Mid(szNumber, 1, 1))
				Case "A", "B", "C"
					If Len(szNumber) > 1 Then
						bIsValid = False
					End If
				Case Else
					If Not IsNumeric(szNumber) Then
                        bIsValid = False
					End If
			End Select
			' Uppercases the cell so a typed "b" is stored as "B".
			VSFlexGrid.set_TextMatrix(Row, Col, UCase(VSFlexGrid.get_TextMatrix(Row, Col)))
		ElseIf (sItemNo = 1 Or sItemNo = 5) Then 
			If (CShort(szNumber) Mod 5) <> 0 Then
				bIsValid = False
			End If
		End If
		
		If Not bIsValid Then
			MsgBox(GetMultiString(1151), MsgBoxStyle.OkOnly, GetMultiString(262))
			VSFlexGrid.set_TextMatrix(Row, Col, gPrevVal)
			Return True
		End If

        If IsNumeric(szNumber) Then
            If lMinValue <> - 1 Then
                If CInt(szNumber) < lMinValue Then
                    Return False
                End If
            End If
			
            If lMaxValue <> - 1 Then
                If CInt(szNumber) > lMaxValue Then
                    Return False
                End If
            End If
        Else
            If sItemNo <> 4 Then
                Return False
            End If
        End If

        IsWithinRange = True
	End Function
	
	''' <summary>
	''' Uses the same Mod 100 mapping as Display. Grid row r reads item index r - 1, and an
	''' unmatched item returns 0.
	''' </summary>
	Public Function GetItemNofromRowNo(ByRef Row As Integer) As Short
        Select Case vItemValArray(0)(Row - 1) Mod 100
            Case 29
                GetItemNofromRowNo = 1
            Case 27
                GetItemNofromRowNo = 2
            Case 37
                GetItemNofromRowNo = 4
            Case 22
                GetItemNofromRowNo = 5
            Case 7
                GetItemNofromRowNo = 3
            Case 54
                GetItemNofromRowNo = 6
            Case 53
                GetItemNofromRowNo = 7
            Case 63
                GetItemNofromRowNo = 8
            Case 64
                GetItemNofromRowNo = 9
            Case 52
                GetItemNofromRowNo = 10
            Case 55
                GetItemNofromRowNo = 11
            Case 17
                GetItemNofromRowNo = 12
            Case 19
                GetItemNofromRowNo = 13
        End Select
	End Function

    ''' <summary>
    ''' szNumber is a key code, not text. For example, "b" on row 4 is uppercased and found in
    ''' "1234567890ABC", so it is allowed.
    ''' </summary>
    Public Function IsValid(ByVal szNumber As Short, ByVal Row As Integer) As Boolean
        Dim iSIAItemNo As Short
        iSIAItemNo = GetItemNofromRowNo(Row)
        IsValid = True
        Select Case szNumber
            Case vbKeyBack, vbKeyReturn, vbKeyEscape
                ' Allow Character if it's one of the above.
            Case Else
                If InStr(clsErrorDetails(iSIAItemNo).AllowedCharacters, UCase(Chr(szNumber))) < 1 Then
                    ' This is not a valide character.
                    Beep()
                    IsValid = False
                End If
        End Select
    End Function
	
	''' <summary>
	''' Moving the selection onto the desired-value column starts editing at once.
	''' </summary>
	Private Sub VSFlexGrid_SelChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles VSFlexGrid.SelChange
		If VSFlexGrid.Col = eColID.colDESIREDVAL Then
			With VSFlexGrid
				.Select(.Row, .Col)
				.EditCell()
			End With
		End If
	End Sub
	
	''' <summary>
	''' Reads the row's min and max columns as numbers and passes them as bounds to IsWithinRange. A
	''' False result shows a message and restores the pre-edit text.
	''' </summary>
	Private Sub VSFlexGrid_AfterEdit(ByVal sender As Object, ByVal e As AxVSFlex8U._IVSFlexGridEvents_AfterEditEvent) Handles VSFlexGrid.AfterEdit
		Dim szNumber As String
		Dim sRow, sCol As Integer
		Dim bStatus As Boolean
		Dim lMinValue, lMaxValue As Integer
		
		With VSFlexGrid
			szNumber = .get_TextMatrix(.Row, .Col)
			sRow = e.row
			sCol = e.col
            lMinValue = .get_ValueMatrix(e.row, eColID.colSIARANGEMIN)
            lMaxValue = .get_ValueMatrix(e.row, eColID.colSIARANGEMAX)

            bStatus = IsWithinRange(szNumber, sRow, sCol, lMinValue, lMaxValue)
			If Not bStatus Then
                MsgBox(GetMultiString(10708), MsgBoxStyle.OkOnly, GetMultiString(10709))
				.set_TextMatrix(e.row, e.col, gPrevVal)
			End If
		End With
	End Sub
	
	''' <summary>
	''' gPrevVal is captured before any cancel. Editing is refused outside the desired column and
	''' for cells holding the fixed text or "-".
	''' </summary>
	Private Sub VSFlexGrid_BeforeEdit(ByVal sender As Object, ByVal e As AxVSFlex8U._IVSFlexGridEvents_BeforeEditEvent) Handles VSFlexGrid.BeforeEdit
		gPrevVal = VSFlexGrid.get_TextMatrix(VSFlexGrid.Row, VSFlexGrid.Col)
		If VSFlexGrid.Col <> eColID.colDESIREDVAL Then
			e.cancel = True
		End If
		If VSFlexGrid.get_TextMatrix(VSFlexGrid.Row, VSFlexGrid.Col) = GetMultiString(10697) Then
			Call MsgBox(GetMultiString(10710), MsgBoxStyle.OkOnly, GetMultiString(10711))
			e.cancel = True
		End If
		If VSFlexGrid.get_TextMatrix(VSFlexGrid.Row, VSFlexGrid.Col) = "-" Then
			Call MsgBox(GetMultiString(10710), MsgBoxStyle.OkOnly, GetMultiString(10711))
			e.cancel = True
		End If
	End Sub
	
	''' <summary>
	''' Setting keyAscii to 0 discards a key that IsValid rejects.
	''' </summary>
	Private Sub VSFlexGrid_KeyPressEdit(ByVal sender As Object, ByVal e As AxVSFlex8U._IVSFlexGridEvents_KeyPressEditEvent) Handles VSFlexGrid.KeyPressEdit
		Dim bStatus As Boolean
		bStatus = IsValid(e.keyAscii, e.row)
		If Not bStatus Then
			e.keyAscii = 0
		End If
		
	End Sub
End Class
