' Shows a grid of device parameters with present value, allowed range and desired value, and lets
' the user edit only the desired-value column before choosing to ignore or accept. Per-item rules
' (ranges, defaults, permitted keys) live in clsErrorDetails, filled by Initialize_Value and
' looked up through GetItemNofromRowNo, which maps a grid row to an item number via the codes in
' vItemValArray(0). Editing runs BeforeEdit (saves the old text, blocks locked cells), then
' KeyPressEdit (filters each key through IsValid), then AfterEdit (range check, restoring the
' saved text on failure). The outcome is left in m_iAccept when the form hides.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class frmErrorSIA_GV2
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Shared default instance; the DefInstance getter recreates it whenever it is missing or
	''' disposed.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmErrorSIA_GV2
	''' <summary>
	''' Set only while the DefInstance getter is constructing, so the constructor registers that new
	''' form as the default.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean

	Dim m_SecurityLevels As Collection

	''' <summary>
	''' Slots 1 to 13 are filled by Initialize_Value; slot 0 is never filled here and is what
	''' GetItemNofromRowNo's fallback of 0 points at.
	''' </summary>
	Private clsErrorDetails(13) As clsErrorMessageGV2
	
	''' <summary>
	''' Cell text captured in BeforeEdit and written back by AfterEdit when the new value fails the
	''' range check.
	''' </summary>
	Dim gPrevVal As Object

	''' <summary>
	''' Result read after the form hides: 0 after a confirmed cancel, 1 for ignore, 2 for accept,
	''' unchanged if neither option is checked.
	''' </summary>
	Dim m_iAccept As Short

    Dim m_PanelType As modPanelTypes.ePanelType
    ''' <summary>
    ''' Element 0 holds the item codes, indexed by grid row minus one.
    ''' </summary>
    Dim vItemValArray(2) As Object
    ''' <summary>
    ''' Selects which cancel confirmation message is shown.
    ''' </summary>
    Dim gThroughComm As Boolean

	''' <summary>
	''' Grid column indices; colDESIREDVAL matches the literal 5 used by the edit handlers.
	''' </summary>
	Private Enum eColID As Integer
		colNAME = 0
		colNUMBER = 1
		colPRESENTVAL = 2
		colSIARANGEMIN = 3
		colSIARANGEMAX = 4
		colDESIREDVAL = 5
	End Enum

	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			' True only inside the DefInstance getter, which needs the instance it is creating to
			' become the default.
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
		InitializeComponent()
		Form_Initialize_Renamed()
	End Sub

	Public Shared Property DefInstance() As frmErrorSIA_GV2
		Get
			' A closed form is disposed, so a fresh one is built rather than returning the dead
			' instance.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmErrorSIA_GV2()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmErrorSIA_GV2)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	''' <summary>
	''' Per-item rules are keyed by item number 1 to 13, not by grid row; m_PanelType must be set
	''' first because item 4's maximum depends on it.
	''' </summary>
	Private Sub Initialize_Value()
        btnAcceptChanges.Text = GetMultiString(10680)
        DefInstance.Text = GetMultiString(10681)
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

        clsErrorDetails(1).SIARangeMax = 255
        clsErrorDetails(2).SIARangeMax = 90
        clsErrorDetails(3).SIARangeMax = 3
        ' For any panel type other than the three handled, this receives the function's default of
        ' Nothing.
        clsErrorDetails(4).SIARangeMax = _
            PopulatePanelRelatedData(m_PanelType, "SIARangeMax")
        clsErrorDetails(5).SIARangeMax = 240
        clsErrorDetails(6).SIARangeMax = 45
        clsErrorDetails(7).SIARangeMax = 2
        ' Items 8, 9 and 11 use a localized text, and 12 and 13 a dash; BeforeEdit refuses to edit
        ' a cell whose text is that same localized string or "-".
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

        ' InStr against an empty string returns 0, so items 8, 9, 11, 12 and 13 reject every key
        ' except Return, Escape and Backspace.
        clsErrorDetails(1).AllowedCharacters = "1234567890"
        clsErrorDetails(2).AllowedCharacters = "1234567890"
        clsErrorDetails(3).AllowedCharacters = "1234567890"
        ' Item 4 also accepts letters A to C; IsValid upper-cases the key first, so lower-case a
        ' to c pass too.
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

	Private Sub btnAcceptChanges_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnAcceptChanges.Click
		
		' Only the checked option sets a result; if neither is checked the form still hides with
		' m_iAccept as it was.
		If OptIgnore.Checked = True Then
            MsgBox(GetMultiString(10698), MsgBoxStyle.OKOnly, GetMultiString(10699))
			m_iAccept = 1

		ElseIf OptAccept.Checked = True Then
            MsgBox(GetMultiString(10700), MsgBoxStyle.OKOnly, GetMultiString(10699))
			m_iAccept = 2

		End If
		Me.Hide()
		
	End Sub
	
	Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
		Dim intButtonClicked As MsgBoxResult
		

            ' The confirmation wording depends on gThroughComm; answering No leaves the form open
            ' and m_iAccept untouched.
            If Not gThroughComm Then
                intButtonClicked = MsgBox(GetMultiString(10728), MsgBoxStyle.YesNo, GetMultiString(10699))
            Else
                intButtonClicked = MsgBox(GetMultiString(10730), MsgBoxStyle.YesNo, GetMultiString(10699))
            End If
		
            If intButtonClicked = MsgBoxResult.Yes Then
                m_iAccept = 0
                Me.Hide()
            End If
	End Sub

    ''' <summary>
    ''' Only "SIARangeMax" for the three listed panel types yields a value; any other combination
    ''' returns Nothing.
    ''' </summary>
    Private Function PopulatePanelRelatedData(ByRef PanelType As modPanelTypes.ePanelType, ByRef sParameter As String) As String

        Select Case sParameter

            Case "SIARangeMax"
                Select Case PanelType
                    Case modPanelTypes.ePanelType.pnl9412GV2
                        PopulatePanelRelatedData = "128"
                    Case modPanelTypes.ePanelType.pnl7412GV2
                        PopulatePanelRelatedData = "64"
                    Case modPanelTypes.ePanelType.pnl7212GV2
                        PopulatePanelRelatedData = "24"
                End Select
            
        End Select

    End Function

    ''' <summary>
    ''' Takes the row's code modulo 100 to get the item number, e.g. code 1029 gives 29 and thus
    ''' item 1, code 207 gives 7 and thus item 3; an unmatched code returns 0. Row is 1-based, so
    ''' element Row - 1 is read.
    ''' </summary>
    Function GetItemNofromRowNo(ByRef Row As Integer) As Short
        Dim RetVal As Short
        Select Case vItemValArray(0)(Row - 1) Mod 100
            Case 29
                RetVal = 1
            Case 27
                RetVal = 2
            Case 37
                RetVal = 4
            Case 22
                RetVal = 5
            Case 7
                RetVal = 3
            Case 54
                RetVal = 6
            Case 53
                RetVal = 7
            Case 63
                RetVal = 8
            Case 64
                RetVal = 9
            Case 52
                RetVal = 10
            Case 55
                RetVal = 11
            Case 17
                RetVal = 12
            Case 19
                RetVal = 13
        End Select
        GetItemNofromRowNo = RetVal
    End Function
    ''' <summary>
    ''' Receives the edit key code; Return and Escape fall through as valid, Backspace exits early
    ''' as valid, and any other key is upper-cased and must appear in the item's AllowedCharacters,
    ''' e.g. "a" on item 4 becomes "A", found in "1234567890ABC", so it is accepted.
    ''' </summary>
    Public Function IsValid(ByVal szNumber As Short, ByVal Row As Integer) As Boolean
        Dim ItemNo As Short

        ItemNo = GetItemNofromRowNo(Row)
        IsValid = True

            Select Case szNumber
                Case Keys.Return, Keys.Escape
                Case Keys.Back
                    Exit Function
            Case Else
                If InStr(clsErrorDetails(ItemNo).AllowedCharacters, UCase(Chr(szNumber))) < 1 Then

                        ' Audible cue; the caller then discards the key.
                        Beep()
                        IsValid = False
                End If
            End Select


    End Function
	
	Private Sub VSFlexGrid_SelChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles VSFlexGrid.SelChange
		' Moving onto the desired-value column opens the editor at once, so the user can type
		' without an extra click.
		If VSFlexGrid.Col = 5 Then
			VSFlexGrid.Select(VSFlexGrid.Row, VSFlexGrid.Col)
			VSFlexGrid.EditCell()
		End If
	End Sub
	
    Private Sub VSFlexGrid_AfterEdit(ByVal sender As Object, ByVal e As AxVSFlex7U._IVSFlexGridEvents_AfterEditEvent) Handles VSFlexGrid.AfterEdit
        Dim Retval As Boolean

        ' Bounds come from the grid's own min and max columns for the edited row, not from
        ' clsErrorDetails.
        Retval = IsWithinRange(VSFlexGrid.TextMatrix(VSFlexGrid.Row, VSFlexGrid.Col), e.row, e.col, VSFlexGrid.ValueMatrix(e.row, eColID.colSIARANGEMIN), VSFlexGrid.ValueMatrix(e.row, eColID.colSIARANGEMAX))
        If Retval = False Then
            MsgBox(GetMultiString(10708), MsgBoxStyle.OKOnly, GetMultiString(10709))
            ' Restores the text saved by BeforeEdit, so a rejected value never stays in the cell.
            VSFlexGrid.TextMatrix(e.row, e.col) = gPrevVal
        End If
    End Sub
	

    Private Sub VSFlexGrid_BeforeEdit(ByVal sender As Object, ByVal e As AxVSFlex7U._IVSFlexGridEvents_BeforeEditEvent) Handles VSFlexGrid.BeforeEdit
        ' Saved before any cancel check so AfterEdit always has the text shown before this edit
        ' attempt.
        gPrevVal = VSFlexGrid.TextMatrix(VSFlexGrid.Row, VSFlexGrid.Col)
        ' Only the desired-value column may be edited; the later checks can still cancel a cell in
        ' that column.
        If VSFlexGrid.Col <> 5 Then
            e.cancel = True
        End If

        ' Cells showing the localized placeholder or a dash are locked and the user is told why.
        If VSFlexGrid.TextMatrix(VSFlexGrid.Row, VSFlexGrid.Col) = GetMultiString(10697) Then
            MsgBox(GetMultiString(10710), MsgBoxStyle.OKOnly, GetMultiString(10711))
            e.cancel = True
        End If

        If VSFlexGrid.TextMatrix(VSFlexGrid.Row, VSFlexGrid.Col) = "-" Then
            MsgBox(GetMultiString(10710), MsgBoxStyle.OKOnly, GetMultiString(10711))
            e.cancel = True
        End If

    End Sub

    Private Sub VSFlexGrid_KeyPressEdit(ByVal sender As Object, ByVal e As AxVSFlex7U._IVSFlexGridEvents_KeyPressEditEvent) Handles VSFlexGrid.KeyPressEdit
        Dim Retval As Boolean

        Retval = IsValid(e.keyAscii, e.row)
        If Retval = False Then
            ' Setting keyAscii to 0 swallows the keystroke so it never reaches the cell.
            e.keyAscii = 0
        End If
    End Sub
End Class
