' Lets the user edit a three- or five-character point code for one of three panel types by
' choosing each character from a drop-down list. Display takes the panel type and the current
' code, fills the lists through InitDigits, preselects each list from the code's characters and
' shows the form modally. Each selection rebuilds the code in lblPointCode from the first
' character of every list item. OK hides the form only when the panel's validation passes, while
' Cancel hides it at once. m_iStatus then tells Display which button closed the form, and Display
' copies lblPointCode back into sCode only on OK.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmPointCodes2000
    Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmPointCodes2000
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Returns a shared instance, creating a new form when none exists or when the previous one was
	''' disposed.
	''' </summary>
	Public Shared Property DefInstance() As frmPointCodes2000
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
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
#End Region
	''' <summary>
	''' Holds 1 after a validated OK and 2 after Cancel; Display reads it once ShowDialog returns.
	''' </summary>
	Private m_iStatus As Short
	''' <summary>
	''' Holds the number of lists that make up the code: 5 for pnl2212, and 3 for pnl2112 and
	''' pnl2012.
	''' </summary>
	Private m_iTopDigit As Short
	Private m_PanelType As ePanelType
	
	''' <summary>
	''' Items are added in order from zero, so each item's index equals the hex value of its leading
	''' character, which Display relies on when it preselects from the code. Digit 5 is the
	''' exception because its list starts at A.
	''' </summary>
	Private Sub InitDigits()
		On Error Resume Next
		
		With cmbDigit.Item(1)
			.Items.Add("0. " & GetMultiString(1393))
			.Items.Add("1. " & GetMultiString(1394))
			.Items.Add("2. " & GetMultiString(1395))
			.Items.Add("3. " & GetMultiString(1396))
			.Items.Add("4. " & GetMultiString(1397))
			.Items.Add("5. " & GetMultiString(1398))
			.Items.Add("6. " & GetMultiString(1399))
			.Items.Add("7. " & GetMultiString(1400))
			.Items.Add("8. " & GetMultiString(1401))
			.Items.Add("9. " & GetMultiString(1402))
			.Items.Add("A. " & GetMultiString(1403))
			' For pnl2112, digit 1 only offers 0 through A, and digit 3 below only offers 0
			' through 7.
			If m_PanelType <> ePanelType.pnl2112 Then
				.Items.Add("B. " & GetMultiString(1404))
				.Items.Add("C. " & GetMultiString(1405))
			End If
		End With
		
		With cmbDigit.Item(2)
			.Items.Add("0. " & GetMultiString(1393))
			.Items.Add("1. " & GetMultiString(1406))
			.Items.Add("2. " & GetMultiString(1407))
			.Items.Add("3. " & GetMultiString(1408))
			.Items.Add("4. " & GetMultiString(1409))
			.Items.Add("5. " & GetMultiString(1410))
			.Items.Add("6. " & GetMultiString(1411))
			.Items.Add("7. " & GetMultiString(1412))
			.Items.Add("8. " & GetMultiString(1413))
			.Items.Add("9. " & GetMultiString(1414))
		End With
		
		With cmbDigit.Item(3)
			.Items.Add("0. " & GetMultiString(1393))
			.Items.Add("1. " & GetMultiString(1415))
			.Items.Add("2. " & GetMultiString(1416))
			.Items.Add("3. " & GetMultiString(1417))
			.Items.Add("4. " & GetMultiString(1418))
			.Items.Add("5. " & GetMultiString(1419))
			.Items.Add("6. " & GetMultiString(1420))
			.Items.Add("7. " & GetMultiString(1421))
			If m_PanelType <> ePanelType.pnl2112 Then
				.Items.Add("8. " & GetMultiString(1422))
				.Items.Add("9. " & GetMultiString(1423))
				.Items.Add("A. " & GetMultiString(1424))
				.Items.Add("B. " & GetMultiString(1425))
				.Items.Add("C. " & GetMultiString(1426))
				.Items.Add("D. " & GetMultiString(1427))
				.Items.Add("E. " & GetMultiString(1428))
				.Items.Add("F. " & GetMultiString(1429))
			End If
		End With
		
		' Only pnl2212 uses digits 4 and 5; other panels hide those lists and their labels.
		If m_PanelType = ePanelType.pnl2212 Then
			With cmbDigit.Item(4)
				.Items.Add("0. " & GetMultiString(1430))
				.Items.Add("1. " & GetMultiString(1431))
				.Items.Add("2. " & GetMultiString(1432))
				.Items.Add("3. " & GetMultiString(1433))
				.Items.Add("4. " & GetMultiString(1434))
				.Items.Add("5. " & GetMultiString(1435))
				.Items.Add("6. " & GetMultiString(1436))
				.Items.Add("7. " & GetMultiString(1437))
				.Items.Add("8. " & GetMultiString(1438))
			End With
			
			With cmbDigit.Item(5)
				.Items.Add("A. " & GetMultiString(1439))
				.Items.Add("B. " & GetMultiString(1440))
				.Items.Add("C. " & GetMultiString(1441))
				.Items.Add("D. " & GetMultiString(1442))
				.Items.Add("E. " & GetMultiString(1443))
				.Items.Add("F. " & GetMultiString(1444))
				.Items.Add("G. " & GetMultiString(1445))
				.Items.Add("H. " & GetMultiString(1446))
				.Items.Add("I. " & GetMultiString(1447))
				.Items.Add("J. " & GetMultiString(1448))
				.Items.Add("K. " & GetMultiString(1449))
				.Items.Add("L. " & GetMultiString(1450))
				.Items.Add("M. " & GetMultiString(1451))
				.Items.Add("N. " & GetMultiString(1452))
				.Items.Add("O. " & GetMultiString(1453))
				.Items.Add("P. " & GetMultiString(1454))
			End With
		Else
			cmbDigit.Item(4).Visible = False
			cmbDigit.Item(5).Visible = False
			lblDigit.Item(4).Visible = False
			lblDigit.Item(5).Visible = False
		End If
	End Sub
	
	''' <summary>
	''' pnl2012 shares the pnl2212 rules. Its code has only three characters, so digit 4 reads as 0
	''' and the digit 1 = 0 rule always passes.
	''' </summary>
	Private Function Validate2012() As Integer
		On Error Resume Next
		Validate2012 = Validate2212()
	End Function
	
	''' <summary>
	''' Returns 0 when the code is accepted, or 1 after warning the user and moving focus to digit 3
	''' for correction.
	''' </summary>
	Private Function Validate2112() As Integer
		
		Dim bDigit(3) As Byte
		Dim i As Short
		
		On Error Resume Next
		
		Validate2112 = 0
		
		For i = LBound(bDigit) To UBound(bDigit)
			' Each character of lblPointCode is read as a hex digit, so "A" becomes 10.
			bDigit(i) = CByte(Val("&H" & Mid(lblPointCode.Text, i, 1)))
		Next i
		
		Select Case bDigit(1)
			
			' When digit 1 is 1 or 2, digit 3 must be 0; for example "120" passes and "121" is
			' rejected.
			Case 1, 2
				If bDigit(3) <> 0 Then
					MsgBox(GetMultiString(1455), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, GetMultiString(262))
					Validate2112 = 1
				End If
				
		End Select
		
		If Validate2112 Then
			cmbDigit.Item(3).Focus()
		End If
	End Function
	
	Private Function Validate2212() As Integer
		
		Dim bDigit(4) As Byte
		Dim i As Short
		
		On Error Resume Next
		
		Validate2212 = 0
		
		For i = LBound(bDigit) To UBound(bDigit)
			' Positions past the end of the code stay at 0.
			If Len(lblPointCode.Text) >= i Then
				bDigit(i) = CByte(Val("&H" & Mid(lblPointCode.Text, i, 1)))
			End If
		Next i
		
		' The rules depend on digit 1, and any other value of digit 1 accepts every combination.
		' Digit 5 is never checked.
		Select Case bDigit(1)
			
			Case 0
				' When digit 1 is 0, digit 4 may only be 0, 7 or 8.
				If bDigit(4) <> 0 And bDigit(4) <> 7 And bDigit(4) <> 8 Then
					MsgBox(GetMultiString(1456), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, GetMultiString(262))
					Validate2212 = 1
				End If
				
			Case 1
				' 13 is D in hex, so digit 3 must be 0, 9 or D.
				If bDigit(3) <> 0 And bDigit(3) <> 9 And bDigit(3) <> 13 Then
					MsgBox(GetMultiString(1457), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, GetMultiString(262))
					Validate2212 = 1
				End If
				
			Case 2
				' For example, "23C0A" has digit 1 = 2 and digit 3 = C (12), so it is rejected.
				If bDigit(3) = 8 Or bDigit(3) = 12 Then
					MsgBox(GetMultiString(1458), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, GetMultiString(262))
					Validate2212 = 1
				End If
				
			' 10 is A in hex, and in that case digit 3 may only be 0 through 3.
			Case 10
				If bDigit(3) > 3 Then
					MsgBox(GetMultiString(1459), MsgBoxStyle.OKOnly + MsgBoxStyle.Exclamation, GetMultiString(262))
					Validate2212 = 1
				End If
				
		End Select
		
		If Validate2212 Then
			cmbDigit.Item(3).Focus()
		End If
		
	End Function
	
	Private Sub cmbDigit_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDigit.SelectedIndexChanged
		Dim Index As Short = cmbDigit.GetIndex(eventSender)
		Dim i As Short
		
		On Error Resume Next
		
		' Choosing item 0 in digit 1 disables digits 2 and 3 and resets them to 0; any other
		' choice enables them again.
		If Index = 1 Then
			For i = 2 To 3
				cmbDigit.Item(CInt(i)).Enabled = (cmbDigit.Item(CInt(Index)).SelectedIndex <> 0)
				If Not cmbDigit.Item(CInt(i)).Enabled Then
					cmbDigit.Item(CInt(i)).SelectedIndex = 0
				End If
			Next 
		End If
		
		' The code is rebuilt from the first character of each list's text, up to m_iTopDigit
		' lists; for example an item "1. ..." contributes "1".
		lblPointCode.Text = ""
		For i = 1 To m_iTopDigit
			lblPointCode.Text = lblPointCode.Text & Mid(cmbDigit.Item(CInt(i)).Text, 1, 1)
		Next i
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		On Error Resume Next
		m_iStatus = 2
		Me.Hide()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim iRetVal As Integer
		
		On Error Resume Next
		
		Select Case m_PanelType
			Case ePanelType.pnl2212
				iRetVal = Validate2212
			Case ePanelType.pnl2112
				iRetVal = Validate2112
			Case ePanelType.pnl2012
				iRetVal = Validate2012
		End Select
		
		' A nonzero result leaves the form open so the user can correct the digits.
		If iRetVal Then Exit Sub
		
		m_iStatus = 1
		
		Me.Hide()
	End Sub
	
	
	Private Sub Form_Initialize_Renamed()
		On Error Resume Next
		InitApplicationVariables()
	End Sub
	
	Private Sub frmPointCodes2000_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		On Error Resume Next
		
		VBLM_SetProperties()
		
		' Centres the form on the primary screen at half the difference between screen and form
		' size, computed in twips. Only X and Y are changed.
		SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)
		
	End Sub
	
	''' <summary>
	''' Returns 0 and replaces sCode with the edited code when OK closed the form, otherwise returns
	''' 1 and leaves sCode unchanged. m_PanelType must be set before InitDigits runs, and
	''' m_iTopDigit before preselecting, because each selection fires the handler that builds
	''' lblPointCode.
	''' </summary>
	Public Function Display(ByRef sPoint As Object, ByRef sCode As Object, ByRef PanelType As ePanelType) As Integer
		
		Dim msg As String
		Dim i As Short
		
		On Error Resume Next
		
		msg = GetMultiString(1392)
		' The POINT placeholder in the prompt is replaced with the point's text.
		msg = ReplaceVariable(msg, "POINT", CStr(sPoint))
		
		m_PanelType = PanelType
		
		lblPointText.Text = msg
		
		Call InitDigits()
		
		Select Case m_PanelType
			Case ePanelType.pnl2212
				m_iTopDigit = 5
			Case ePanelType.pnl2112
				m_iTopDigit = 3
			Case ePanelType.pnl2012
				m_iTopDigit = 3
		End Select
		
		For i = 1 To m_iTopDigit
			' Each code character is parsed as hex and used as the list index, so "1230B" selects
			' items 1, 2, 3 and 0 in digits 1 to 4.
			cmbDigit.Item(CInt(i)).SelectedIndex = CInt(Val("&H" & Mid(CStr(sCode), CInt(i), 1)))
		Next i
		' Digit 5 is a letter, its list running A to P from the first item.
		If m_iTopDigit = 5 Then cmbDigit.Item(5).SelectedIndex = InStr("ABCDEFGHIJKLMNOP", UCase(Mid(CStr(sCode), 5, 1))) - 1
		
		' ShowDialog blocks until OK or Cancel hides the form.
		Call ShowDialog()
		
		If m_iStatus = 1 Then
			sCode = lblPointCode.Text
			Display = 0
		Else
			Display = 1
		End If
		
		' These shared globals are cleared whichever button closed the form.
		gDbObj = Nothing 'Release Database Object
		gErrObj = Nothing
		gString = Nothing
	End Function
	
	''' <summary>
	''' Loads the captions from the multi-string table. The label numbers run opposite to the string
	''' numbers, so label 5 gets 1387 and label 1 gets 1391.
	''' </summary>
	Private Sub VBLM_SetProperties()
		
		On Error Resume Next
		
		Me.Text = GetMultiString(1386)
		cmdCancel.Text = GetMultiString(119)
		cmdOK.Text = GetMultiString(101) '"OK"
		lblDigit.Item(5).Text = GetMultiString(1387)
		lblDigit.Item(4).Text = GetMultiString(1388)
		lblDigit.Item(3).Text = GetMultiString(1389)
		lblDigit.Item(2).Text = GetMultiString(1390)
		lblDigit.Item(1).Text = GetMultiString(1391)
		
		On Error GoTo 0
		
	End Sub
End Class
