' Presents a modal picker for an output function code made of two digits: a group from 0 to 8 and
' an item from 0 to 15. Each code's position in the list equals group times 16 plus item. Display
' fills the list through LoadFunctions, using localized labels that vary by panel type, then
' preselects the caller's code, shows the dialog and returns the chosen index through its ByRef
' argument. The list and the two digit boxes mirror each other: picking a row writes both digits,
' and typing digits reselects the row through DigitChanged. The shared m_bLoading flag stops those
' updates from re-entering one another, and m_iDigit1Max and m_iDigit2Max, set while loading,
' bound what the key handlers accept.
Option Strict Off
Option Explicit On
Imports NET_RpsLib
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmOutputFuncs6412
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Character code of '0'. The group 3 loop adds 1 to 15 to it to get the bytes &amp;H31 to
	''' &amp;H3F, which ItemEntry turns into the labels 3,1 to 3,15.
	''' </summary>
	Private Const vbKey0 As Short = 48

	''' <summary>
	''' Single default instance in the VB6 style, which DefInstance creates on demand and other code
	''' may replace.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmOutputFuncs6412
	Private Shared m_InitializingDefInstance As Boolean

	''' <summary>
	''' Set to 1 by OK and 2 by Cancel. Display treats any value other than 1 as a cancel, including
	''' the initial 0 when the window is closed another way.
	''' </summary>
	Dim m_iStatus As Short
	''' <summary>
	''' While True, the TextChanged handlers skip DigitChanged, so code that writes the digit boxes
	''' itself does not trigger another reselection of the list.
	''' </summary>
	Dim m_bLoading As Boolean
	''' <summary>
	''' Highest group digit and, within that group, the highest item digit that LoadFunctions added
	''' for the current panel type. The key handlers and the preselection check use them as upper
	''' bounds.
	''' </summary>
	Dim m_iDigit1Max, m_iDigit2Max As Short

	Public Sub New()
		MyBase.New()
		' A new form becomes the default instance only when DefInstance is building it, or when
		' this form is the application's entry point type. Any other instance stays separate.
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
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		' Runs after InitializeComponent, so application variables are set up before Display or
		' Load use the localized strings.
		Form_Initialize_Renamed()
	End Sub

	Public Shared Property DefInstance() As frmOutputFuncs6412
		Get
			' A default instance that was closed and disposed is rebuilt. The flag tells the
			' constructor to register the new object as the default.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmOutputFuncs6412()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmOutputFuncs6412)
			m_vb6FormDefInstance = Value
		End Set
	End Property

    Public Function Display(ByRef vName As Object, ByRef vCode As Object, ByVal PanelType As modPanelTypes.ePanelType) As Integer
        On Error GoTo DoErr
        ' Captions are set first. The title is then replaced below with the item-specific text.
        Call VBLM_SetProperties()

        ' Suppresses DigitChanged while LoadFunctions sets SelectedIndex, which writes the digit
        ' boxes through SelectedIndexChanged.
        m_bLoading = True

        If Len(vCode) > 0 Then
            LoadFunctions(vCode, PanelType)
        Else
            LoadFunctions("", PanelType)
        End If

        m_bLoading = False
        ' OK is enabled only when preselection filled both digits. An empty or out-of-range code
        ' leaves both boxes blank, so OK starts disabled.
        cmdOK.Enabled = (txtDigit1.Text <> "") And (txtDigit2.Text <> "")

        Me.Text = ReplaceVariable(GetMultiString(1192), "ITEM", CStr(vName))

        ' Blocks until cmdOK or cmdCancel hides the form, leaving m_iStatus set.
        Me.ShowDialog()

        If (m_iStatus = 1) Then
            ' The list index is the code itself. For example, group 2 item 10 sits at 2*16+10 =
            ' 42, and 42 is what the caller receives.
            vCode = lstFunctionCode.SelectedIndex
            Display = 0
        Else
            Display = 1
        End If

' Shared cleanup for both normal and error exits. It releases the global objects and closes the
' form, and a failure here is ignored.
ExitDoErr:
        On Error Resume Next
        gDbObj = Nothing
        gErrObj = Nothing
        gString = Nothing
        Me.Close()
        Exit Function

DoErr:
        ' Returns the error number in place of 0 or 1, so callers can tell a failure apart from OK
        ' and cancel.
        Display = Err.Number                    'retain this error's number
        Resume ExitDoErr                        'cleanup before stopping on error
        Resume    'stop here in IDE

    End Function


	''' <summary>
	''' Fills the list in code order, with exactly 16 rows per group, so that row index equals
	''' group*16+item. It then selects the row for OutputFunc, or none. Any step that errors is
	''' skipped because of Resume Next.
	''' </summary>
	Private Sub LoadFunctions(ByRef OutputFunc As Object, ByRef PanelType As modPanelTypes.ePanelType)
		On Error Resume Next
		
		Dim i As Short
		Dim bIs6412, bIs7240, bIs7240_HU_CH_SP As Boolean
		Dim sTemp, sFunc As String
		
		' The flags nest: the 6412 family is part of bIs7240, and bIs7240 is part of
		' bIs7240_HU_CH_SP. Only the widest flag decides whether group 8 goes past item 3.
		bIs6412 = PanelType = ePanelType.pnl6412 Or PanelType = ePanelType.pnl4412 Or PanelType = ePanelType.pnl3412
		bIs7240 = bIs6412 Or PanelType = ePanelType.pnl7240 Or PanelType = ePanelType.pnl7220 Or PanelType = ePanelType.pnl7210
		bIs7240_HU_CH_SP = bIs7240 Or PanelType = ePanelType.pnl7240_teltavio Or PanelType = ePanelType.pnl7240_spa Or PanelType = ePanelType.pnl7240_hun

        ' sTemp is chosen once here and reused as the label for 4,0, 5,0, 6,0 and 8,2.
        If (bIs6412 = False) And PanelType <> modPanelTypes.ePanelType.pnl7240_teltavio Then
            sTemp = GetMultiString(1266)
        Else
            sTemp = GetMultiString(1267)
        End If

        With lstFunctionCode

            .Items.Clear()
            ' Row 0 is always code 0,0, so each following row must be added without gaps to keep
            ' the index-equals-code rule.
            .Items.Add("0,  0  " & GetMultiString(513))

            ' System Operation & Testing
            If (PanelType = modPanelTypes.ePanelType.pnl7240_aus) Then
                .Items.Add("0,  1  " & GetMultiString(1909))
                .Items.Add("0,  2  " & GetMultiString(1910))
            Else
                If (bIs6412 = False) And PanelType <> modPanelTypes.ePanelType.pnl7240_teltavio Then
                    .Items.Add("0,  1  " & GetMultiString(1268))
                    .Items.Add("0,  2  " & GetMultiString(1269))
                Else
                    .Items.Add("0,  1  " & GetMultiString(1270))
                    .Items.Add("0,  2  " & GetMultiString(1271))
                End If
            End If

            If (PanelType = modPanelTypes.ePanelType.pnl7240_aus) Then
                .Items.Add("0,  3  " & GetMultiString(1911))
            Else
                .Items.Add("0,  3  " & GetMultiString(1272))
            End If

            .Items.Add("0,  4  " & GetMultiString(1273))
            .Items.Add("0,  5  " & GetMultiString(1274))
            .Items.Add("0,  6  " & GetMultiString(1275))
            .Items.Add("0,  7  " & GetMultiString(1276))

            If (PanelType = modPanelTypes.ePanelType.pnl7240_exp) Or (PanelType = modPanelTypes.ePanelType.pnl7240_csc) Then
                .Items.Add("0,  8  " & GetMultiString(1907))
            Else
                .Items.Add("0,  8  " & GetMultiString(1277))
            End If

            .Items.Add("0,  9  " & GetMultiString(1278))

            If (bIs6412 = False) Then
                .Items.Add("0,10  " & GetMultiString(1279))
                .Items.Add("0,11  " & GetMultiString(1280))
            Else
                .Items.Add("0,10  " & GetMultiString(1281))
                .Items.Add("0,11  " & GetMultiString(1282))
            End If

            .Items.Add("0,12  " & GetMultiString(1283))
            .Items.Add("0,13  " & GetMultiString(1284))
            .Items.Add("0,14  " & GetMultiString(1285))
            .Items.Add("0,15  " & GetMultiString(1286))

            ' Status Functions
            .Items.Add("1,  0  " & GetMultiString(1287))
            .Items.Add("1,  1  " & GetMultiString(1288))

            If (bIs6412 = False) And PanelType <> modPanelTypes.ePanelType.pnl7240_teltavio Then
                .Items.Add("1,  2  " & GetMultiString(1289))
                .Items.Add("1,  3  " & GetMultiString(1290))
            Else
                .Items.Add("1,  2  " & GetMultiString(1291))
                .Items.Add("1,  3  " & GetMultiString(1292))
            End If

            .Items.Add("1,  4  " & GetMultiString(1293))
            .Items.Add("1,  5  " & GetMultiString(1294))
            .Items.Add("1,  6  " & GetMultiString(1295))
            .Items.Add("1,  7  " & GetMultiString(1296))

            If (PanelType = modPanelTypes.ePanelType.pnl7240_aus) Then
                .Items.Add("1,  8  " & GetMultiString(1912))
                .Items.Add("1,  9  " & GetMultiString(1913))
            Else
                If (bIs6412 = False) And PanelType <> modPanelTypes.ePanelType.pnl7240_teltavio Then
                    .Items.Add("1,  8  " & GetMultiString(1297))
                    .Items.Add("1,  9  " & GetMultiString(1298))
                Else
                    .Items.Add("1,  8  " & GetMultiString(1299))
                    .Items.Add("1,  9  " & GetMultiString(1300))
                End If
            End If

            If (bIs6412 = False) Then
                .Items.Add("1,10  " & GetMultiString(1301))
            Else
                .Items.Add("1,10  " & GetMultiString(1302))
            End If

            .Items.Add("1,11  " & GetMultiString(1197))
            .Items.Add("1,12  " & GetMultiString(1303))
            .Items.Add("1,13  " & GetMultiString(1304))
            .Items.Add("1,14  " & GetMultiString(1305))
            .Items.Add("1,15  " & GetMultiString(1306))

            ' AC Failures
            .Items.Add("2,  0  " & GetMultiString(1307))
            .Items.Add("2,  1  " & GetMultiString(1308))
            .Items.Add("2,  2  " & GetMultiString(1309))

            If (PanelType = modPanelTypes.ePanelType.pnl7240_uk) Then
                .Items.Add("2,  3  " & GetMultiString(1902))
                .Items.Add("2,  4  " & GetMultiString(1903))
                .Items.Add("2,  5  " & GetMultiString(1904))
            Else

                .Items.Add("2,  3  " & GetMultiString(1310))
                .Items.Add("2,  4  " & GetMultiString(1311))
                .Items.Add("2,  5  " & GetMultiString(1312))
            End If

            .Items.Add("2,  6  " & GetMultiString(1313))
            .Items.Add("2,  7  " & GetMultiString(1314))
            .Items.Add("2,  8  " & GetMultiString(1315))
            .Items.Add("2,  9  " & GetMultiString(1316))
            .Items.Add("2,10  " & GetMultiString(1317))

            If (bIs6412 = False) Then
                .Items.Add("2,11  " & GetMultiString(1318))
                .Items.Add("2,12  " & GetMultiString(1319))
                .Items.Add("2,13  " & GetMultiString(1320))
            Else
                .Items.Add("2,11  " & GetMultiString(1321))
                .Items.Add("2,12  " & GetMultiString(1322))
                .Items.Add("2,13  " & GetMultiString(1323))
            End If

            .Items.Add("2,14  " & GetMultiString(1324))
            .Items.Add("2,15  " & GetMultiString(1325))

            ' Change These
            .Items.Add("3, 0  " & GetMultiString(1216))

            If (bIs6412 = False) Then
                sFunc = GetMultiString(1326)
            Else
                sFunc = GetMultiString(1327)
            End If

            ' &H30 plus 1 to 15 gives labels 3,1 to 3,15. Together with 3,0 this fills indices 48
            ' to 63.
            For i = 1 To 15
                .Items.Add(ItemEntry(CShort(vbKey0 + i)) & ReplaceVariable(sFunc, "NUMBER", CStr(i)))
            Next i

            .Items.Add("4, 0  " & sTemp)

            If (bIs6412 = False) Then
                sFunc = GetMultiString(1328)
            Else
                sFunc = GetMultiString(1329)
            End If

            For i = 1 To 15
                ' Asc("A") is &H41, so the bytes run from &H41 to &H4F. This gives labels 4,1 to
                ' 4,15 at indices 65 to 79.
                .Items.Add(ItemEntry(CShort(Asc("A") + i - 1)) & ReplaceVariable(sFunc, "NUMBER", CStr(i)))
            Next i

            .Items.Add("5,  0  " & sTemp)

            If (bIs6412 = False) Then
                sFunc = GetMultiString(1330)
            Else
                sFunc = GetMultiString(1331)
            End If

            For i = 1 To 15
                ' Asc("P") is &H50, and adding 1 to 15 gives &H51 to &H5F, which are labels 5,1 to
                ' 5,15.
                .Items.Add(ItemEntry(CShort(Asc("P") + i)) & ReplaceVariable(sFunc, "NUMBER", CStr(i)))
            Next i

            .Items.Add("6,  0  " & sTemp)

            If (bIs6412 = False) Then
                sFunc = GetMultiString(1332)
            Else
                sFunc = GetMultiString(1333)
            End If

            For i = 1 To 32
                ' The loop runs 32 times, from &H61 to &H80. It covers 6,1 to 6,15, the whole of
                ' group 7 and 8,0, so group 7 has no heading row of its own and the next row added
                ' is 8,1 at index 129.
                .Items.Add(ItemEntry(CShort(Asc("`") + i)) & ReplaceVariable(sFunc, "NUMBER", CStr(i)))
            Next i

            ' Special Functions
            .Items.Add("8,  1  " & GetMultiString(1334))
            .Items.Add("8,  2  " & sTemp)
            .Items.Add("8,  3  " & GetMultiString(1335))
            ' These defaults apply when the special functions stop at 8,3, which is the case for
            ' every panel in bIs7240_HU_CH_SP.
            m_iDigit1Max = 8 : m_iDigit2Max = 3

            If (bIs7240_HU_CH_SP = False) Then
                If (PanelType = modPanelTypes.ePanelType.pnl7240_uk) Then
                    .Items.Add("8,  4  " & GetMultiString(1336))
                    .Items.Add("8,  5  " & GetMultiString(1337))
                Else
                    .Items.Add("8,  4  " & GetMultiString(1336))
                    .Items.Add("8,  5  " & GetMultiString(1337))
                End If

                .Items.Add("8,  6  " & GetMultiString(1338))
                .Items.Add("8,  7  " & GetMultiString(1339))
                .Items.Add("8,  8  " & GetMultiString(1340))
                .Items.Add("8,  9  " & GetMultiString(1341))
                .Items.Add("8,10  " & GetMultiString(1342))
                .Items.Add("8,11  " & GetMultiString(1343))
                .Items.Add("8,12  " & GetMultiString(1344))
                .Items.Add("8,13  " & GetMultiString(1345))
                .Items.Add("8,14  " & GetMultiString(1346))
                m_iDigit1Max = 8

                If PanelType = modPanelTypes.ePanelType.pnl7240_exp _
                    Or PanelType = modPanelTypes.ePanelType.pnl7240_csc _
                    Or PanelType = modPanelTypes.ePanelType.pnl7240_exp_v2 _
                    Or PanelType = modPanelTypes.ePanelType.pnl7240_swe_v2 _
                    Or PanelType = modPanelTypes.ePanelType.pnl7240_uk_v2 _
                    Or PanelType = modPanelTypes.ePanelType.pnl7220_exp_v2 _
                    Or PanelType = modPanelTypes.ePanelType.pnl7220_uk_v2 _
                    Or PanelType = modPanelTypes.ePanelType.pnl7220_swe_v2 _
                    Or PanelType = modPanelTypes.ePanelType.pnl7220_FRA_v2 _
                    Or PanelType = modPanelTypes.ePanelType.pnl7240_FRA_v2 Then

                    ' Only the listed panel types get item 8,15, so the last valid code becomes
                    ' 8*16+15 = 143. The others stop at 8,14, which is 142.
                    m_iDigit2Max = 15
                    .Items.Add("8,15  " & GetMultiString(10382))
                Else
                    m_iDigit2Max = 14
                End If
            End If

            ' Codes above the last loaded row select nothing. For example, with a maximum of 8,3
            ' the limit is 131, so "140" clears the selection instead of indexing past the list.
            If (CStr(OutputFunc) = "") Or (Val(OutputFunc) > (m_iDigit1Max * 16) + m_iDigit2Max) Then
                .SelectedIndex = -1
            Else
                .SelectedIndex = CInt(Val(OutputFunc))
            End If
        End With

    End Sub

	''' <summary>
	''' Builds the "group,item  " prefix from the two hex digits of a byte. For example, &amp;H3A
	''' gives "3,10  " and &amp;H80 gives "8,  0  ". Items of 10 or more drop the two padding
	''' spaces, which keeps the label text aligned. The input needs two hex digits, so it must be
	''' between 16 and 255.
	''' </summary>
	Private Function ItemEntry(ByVal i As Short) As String
		On Error Resume Next
		
		Dim iDigit1, iDigit2 As Short
		Dim sComma As String
		
        iDigit1 = CShort(Val("&H" & Mid(Hex(i), 1, 1)))
        iDigit2 = CShort(Val("&H" & Mid(Hex(i), 2, 1)))

        If iDigit2 > 9 Then
            sComma = ","
        Else
            sComma = ",  "
        End If

        ItemEntry = CStr(iDigit1) & sComma & CStr(iDigit2) & "  "

    End Function
	
	''' <summary>
	''' Copies the selected row's digits and description into the text boxes. m_bLoading is raised
	''' so the boxes' TextChanged handlers do not call DigitChanged back.
	''' </summary>
	Private Sub lstFunctionCode_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstFunctionCode.SelectedIndexChanged
		On Error Resume Next
		
		m_bLoading = True
		
		txtFunctionCode.Text = ""
		With lstFunctionCode
			
			If .SelectedIndex >= 0 Then
				
				' The group is always the first character of the label, because group digits never
				' go above 8.
				txtDigit1.Text = Trim(Mid(VB6.GetItemString(lstFunctionCode, .SelectedIndex), 1, 1))
				
				' These ranges are items 0 to 9 of groups 0 to 8, whose labels are padded, as in
				' "0,  5  Text". The item sits in characters 4 and 5 and the description starts at
				' 6. Items 10 to 15 are unpadded, as in "0,10  Text", so the item is in characters
				' 3 and 4 and the description starts at 5.
				If (.SelectedIndex >= 0 And .SelectedIndex <= 9) Or (.SelectedIndex >= 16 And .SelectedIndex <= 25) Or (.SelectedIndex >= 32 And .SelectedIndex <= 41) Or (.SelectedIndex >= 48 And .SelectedIndex <= 57) Or (.SelectedIndex >= 64 And .SelectedIndex <= 73) Or (.SelectedIndex >= 80 And .SelectedIndex <= 89) Or (.SelectedIndex >= 96 And .SelectedIndex <= 105) Or (.SelectedIndex >= 112 And .SelectedIndex <= 121) Or (.SelectedIndex >= 128 And .SelectedIndex <= 137) Then
					txtDigit2.Text = Trim(Mid(VB6.GetItemString(lstFunctionCode, .SelectedIndex), 4, 2))
					txtFunctionCode.Text = Trim(Mid(VB6.GetItemString(lstFunctionCode, .SelectedIndex), 6))
				Else
					txtDigit2.Text = Trim(Mid(VB6.GetItemString(lstFunctionCode, .SelectedIndex), 3, 2))
					txtFunctionCode.Text = Trim(Mid(VB6.GetItemString(lstFunctionCode, .SelectedIndex), 5))
				End If
			End If
			
		End With
		
		cmdOK.Enabled = (txtDigit1.Text <> "") And (txtDigit2.Text <> "")
		m_bLoading = False
		
	End Sub
	
	Private Sub txtDigit1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDigit1.KeyPress
		' The KeyPress argument is turned into a VB6-style key code. Setting it to 0 marks the key
		' as rejected, and that is turned into Handled at the end.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		On Error Resume Next
		
		
		' Backspace, code 8, is always allowed. Other keys must be digits from 0 up to
		' m_iDigit1Max.
		If KeyAscii <> 8 Then
			If (KeyAscii < Asc(CStr(0))) Or (KeyAscii > Asc(CStr(m_iDigit1Max))) Then
				KeyAscii = 0
				Beep()
			ElseIf (KeyAscii = Asc(CStr(m_iDigit1Max))) And (Val(txtDigit2.Text) > m_iDigit2Max) Then 
				KeyAscii = 0
				Beep()
			End If
		End If
		
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtDigit2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDigit2.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Dim sTemp As String
		On Error Resume Next
		
		
		If KeyAscii <> 8 Then
			
			If (KeyAscii < Asc(CStr(0))) Or (KeyAscii > Asc(CStr(9))) Then
				KeyAscii = 0
				Beep()
			Else
				' Builds the text that would result from the key: any selection is removed first,
				' then the digit is put in front if the caret is at the start, or otherwise at the
				' end.
				If txtDigit2.SelectionLength > 0 Then
					sTemp = Mid(txtDigit2.Text, 1, txtDigit2.SelectionStart)
					sTemp = sTemp & Mid(txtDigit2.Text, txtDigit2.SelectionStart + txtDigit2.SelectionLength + 1)
				Else
					sTemp = txtDigit2.Text
				End If
				
				If txtDigit2.SelectionStart = 0 Then
					sTemp = Chr(KeyAscii) & sTemp
				Else
					sTemp = sTemp & Chr(KeyAscii)
				End If
				
				' Groups below the maximum take items 0 to 15. For example, with group 1 and text
				' "1", typing 6 would make 16 and is refused. The top group is limited to
				' m_iDigit2Max instead.
				If Val(txtDigit1.Text) < m_iDigit1Max Then
					If Val(sTemp) > 15 Then
						KeyAscii = 0
						Beep()
					End If
				ElseIf Val(txtDigit1.Text) = m_iDigit1Max Then 
					If Val(sTemp) > m_iDigit2Max Then
						KeyAscii = 0
						Beep()
					End If
				End If
			End If
		End If
		
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtDigit1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDigit1.Enter
		On Error Resume Next
		
		' Selecting all the text on entry lets one keystroke replace the digit. The KeyPress
		' checks then test only the new value.
		txtDigit1.SelectionStart = 0
		txtDigit1.SelectionLength = Len(txtDigit1.Text)
		
	End Sub
	
	Private Sub txtDigit2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDigit2.Enter
		On Error Resume Next
		
		txtDigit2.SelectionStart = 0
		txtDigit2.SelectionLength = Len(txtDigit2.Text)
		
	End Sub
	
	Private Sub txtDigit1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDigit1.TextChanged
		On Error Resume Next
		If Not m_bLoading Then
			DigitChanged()
			If txtDigit1.Text <> "" Then
				' After a group digit is typed, focus moves to the item box so a code can be keyed
				' in as two quick entries.
				txtDigit2.Focus()
			End If
		End If
		
	End Sub
	
	Private Sub txtDigit2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDigit2.TextChanged
		On Error Resume Next
		If Not m_bLoading Then
			DigitChanged()
		End If
		
	End Sub
	
	''' <summary>
	''' Turns the two typed digits into a list selection. Setting SelectedIndex fires
	''' SelectedIndexChanged, which rewrites both boxes in their canonical form. If either box is
	''' empty, the selection is cleared and focus goes back to that box.
	''' </summary>
	Private Sub DigitChanged()
		Dim iPrevious, iNew As Short
		On Error Resume Next
		
		m_bLoading = True
		
		If txtDigit1.Text = "" Then
			lstFunctionCode.SelectedIndex = -1
			txtDigit1.Focus()
		ElseIf txtDigit2.Text = "" Then 
			lstFunctionCode.SelectedIndex = -1
			txtDigit2.Focus()
		Else
			iPrevious = lstFunctionCode.SelectedIndex
			' Each digit is one hex digit because the group is at most 8 and the item at most 15,
			' so joining them gives group*16+item. For example, 1 and 10 give "1A", which is 26.
			iNew = Val("&H" & Hex(CInt(txtDigit1.Text)) & Hex(CInt(txtDigit2.Text)))
			
			lstFunctionCode.SelectedIndex = iNew
			' When the row does not change, no selection event fires, so the boxes are normalized
			' here instead. For example, "05" becomes "5".
			If iPrevious = iNew Then
				txtDigit1.Text = Val(txtDigit1.Text)
				txtDigit2.Text = Val(txtDigit2.Text)
			End If
		End If
		
		cmdOK.Enabled = (txtDigit1.Text <> "") And (txtDigit2.Text <> "")
		m_bLoading = False
		
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		On Error Resume Next
		
		' Hiding rather than closing ends ShowDialog while keeping the form alive. Display can
		' then read m_iStatus and the selection before it closes the form.
		m_iStatus = 2
		Me.Hide()
		
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		On Error Resume Next
		
		m_iStatus = 1
		Me.Hide()
		
	End Sub
	
	Private Sub Form_Initialize_Renamed()
		On Error Resume Next
		
		Call InitApplicationVariables()
	End Sub
	Private Sub frmOutputFuncs6412_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		On Error Resume Next
		
		' Centers the form on the primary screen by converting through twips. Only X and Y are
		' specified, so the zeros passed for size are ignored.
		SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)
	End Sub
	
    Private Sub VBLM_SetProperties()
        ' *************************************************************************************
        ' * This code was added by the Visual Basic Language Manager. The code keeps the form *
        ' * text values synchronized with your Multilanguage text values.                     *
        ' *************************************************************************************
        On Error Resume Next

        ' Display overwrites this title right afterwards with text that names the item.
        Me.Text = GetMultiString(1264)
        cmdOK.Text = GetMultiString(101)
        cmdCancel.Text = GetMultiString(119)
        fraCode.Text = GetMultiString(1265)

        On Error GoTo 0
    End Sub
End Class
