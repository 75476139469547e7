' Edits passcodes in column 1 of the grid `fa` and gates the OK button on per-row flags. A single
' shared instance is created on demand through `DefInstance`. Click, double-click, key and
' selection handlers keep editing confined to column 1 and open the cell editor there. Choosing
' `optSave` copies each row's column 1 text into `m_vResult`. It enables OK only when no row is
' marked in `m_DuplicateCorrectColorStatus` or `m_Unusable`.
Imports VB = Microsoft.VisualBasic
Imports VSFlex7U.vsflex
Imports System.Drawing
Friend Class frmVerifyPasscodes
	Inherits System.Windows.Forms.Form
    Private Shared m_vb6FormDefInstance As frmVerifyPasscodes
    Private Shared m_InitializingDefInstance As Boolean
    Const mcMODULE_NAME As String = "frmVerifyPasscodes"
    Dim m_iStatus As Short
    Dim m_SecurityLevels As Collection
    Dim m_passcodeLen As Short
    Dim gPrevValue As Object
    Dim mbChanged As Byte 'used to track whether any data has changed on the screen
    Dim m_vResult As Object
    Dim m_vpresent As Object
    Dim bdirty As Boolean
    ''' <summary>
    ''' Indexed by grid row (0 to 250). A nonzero entry marks that row and keeps OK disabled when
    ''' `optSave` is chosen.
    ''' </summary>
    Dim m_DuplicateCorrectColorStatus(250) As Short
    Dim m_Unusable(250) As Short
    Dim m_NeighbourCol As New Collection
    Dim m_iTotalNoOfUsers As Short
    Dim m_bThroughComm As Short
    Dim m_bThroughSIA As Short
    Dim sTemp As String

    Public Shared Property DefInstance() As frmVerifyPasscodes
        Get
            ' A disposed form is replaced as well, so a closed form is never handed back.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' The flag is True only while the constructor runs.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmVerifyPasscodes()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmVerifyPasscodes)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Private Sub optPlZeroSsave_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optPlZeroSsave.CheckedChanged
        ' Choosing this option enables OK without checking the row flags that `optSave` checks.
        If eventSender.Checked Then
            cmdOK.Enabled = True
        End If
    End Sub

    Private Sub optSave_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optSave.CheckedChanged
        If eventSender.Checked Then
            cmdOK.Enabled = False
            bdirty = False
            Dim i As Short
            ' Grid row i is stored at index i-1. For example, with `m_iTotalNoOfUsers` = 5, rows 1
            ' to 4 fill elements 0 to 3.
            For i = 1 To m_iTotalNoOfUsers - 1 Step 1
                ' Any single flagged row leaves `bdirty` True, so OK stays disabled.
                If m_DuplicateCorrectColorStatus(i) Then
                    bdirty = True
                End If
                If m_Unusable(i) Then
                    bdirty = True
                End If
                m_vResult(i - 1) = fa.get_TextMatrix(i, 1)
            Next i
            If Not bdirty Then
                cmdOK.Enabled = True
            End If
            If Not bdirty Then
                cmdOK.Enabled = True
            End If
        End If
    End Sub

    Public Sub SetFlexClrAliFont(Optional ByRef Color As Integer = 0, Optional ByRef iCellFontBold As Boolean = False, Optional ByRef iAlignConstants As Integer = 0, Optional ByRef irow As Short = Nothing, Optional ByRef iCol As Short = Nothing)
        ' Selects the target cell first, because the following properties apply to the current
        ' selection.
        If Not (IsNothing(irow) And IsNothing(iCol)) Then
            fa.Select(irow, iCol)
        End If
        If Not IsNothing(Color) Then
            ' The colour arrives as an OLE colour integer and is converted before assignment.
            fa.CellForeColor = System.Drawing.ColorTranslator.FromOle(Color)
        End If
        If Not IsNothing(iAlignConstants) Then
            fa.CellAlignment = iAlignConstants
        End If
        If Not IsNothing(iCellFontBold) Then
            fa.CellFontBold = iCellFontBold
        End If
    End Sub

    Private Sub fa_ClickEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles fa.ClickEvent
        If fa.Col = 1 Then
            ' Keeps the text as it was before editing.
            gPrevValue = fa.get_TextMatrix(fa.Row, fa.Col)
            ' With `m_passcodeLen` = 4, a value of "1234" or an empty cell gives an empty `sTemp`,
            ' while "12" gives "present".
            If Len(fa.get_TextMatrix(fa.Row, fa.Col)) = m_passcodeLen Or fa.get_TextMatrix(fa.Row, fa.Col) = "" Then
                sTemp = ""
            Else
                sTemp = "present"
            End If

            ' A partial value, such as "12" when the length is 4, replaces the list contents with
            ' multi-string 10715.
            If Len(fa.get_TextMatrix(fa.Row, fa.Col)) < m_passcodeLen And fa.get_TextMatrix(fa.Row, fa.Col) <> "" Then
                lstExisting.Items.Clear()
                lstExisting.Items.Add((GetMultiString(10715)))
            End If
            fa.EditCell()
        End If
    End Sub

    Private Sub fa_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fa.DblClick
        ' The cell under the mouse is selected both before and after the edit call, so the
        ' selection ends on that cell.
        fa.Select(fa.MouseRow, fa.MouseCol)
        If fa.Col = 1 Then
            fa.EditCell()
        End If
        fa.Select(fa.MouseRow, fa.MouseCol)
    End Sub

    Private Sub fa_KeyDownEvent(ByVal sender As Object, ByVal e As AxVSFlex7U._IVSFlexGridEvents_KeyDownEvent) Handles fa.KeyDownEvent
        If fa.Col = 1 Then
            fa.Select(fa.Row, fa.Col)
        End If
    End Sub

    Private Sub fa_KeyDownEdit(ByVal sender As Object, ByVal e As AxVSFlex7U._IVSFlexGridEvents_KeyDownEditEvent) Handles fa.KeyDownEdit
        If fa.Col = 1 Then
            ' Reselects the row and column reported by the event before reopening the editor.
            fa.Select(e.row, e.col)
            fa.EditCell()
        End If
    End Sub

    Private Sub fa_KeyPressEvent(ByVal sender As Object, ByVal e As AxVSFlex7U._IVSFlexGridEvents_KeyPressEvent) Handles fa.KeyPressEvent
        ' Each key press sets `Editable` to the same setting that `fa_SelChange` applies to column
        ' 1.
        fa.Editable = CType(-1, VSFlex7U.EditableSettings)
    End Sub

    Private Sub fa_SelChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles fa.SelChange
        If fa.Col = 1 Then
            fa.Select(fa.Row, fa.Col)
            fa.Editable = CType(-1, VSFlex7U.EditableSettings)
            ' Resets the alignment of the newly selected column 1 cell to general.
            fa.CellAlignment = VSFlex7U.AlignmentSettings.flexAlignGeneral
        End If
    End Sub
End Class
