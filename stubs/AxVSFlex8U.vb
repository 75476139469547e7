' Stand-in for the ActiveX grid (AxVSFlex8U.AxVSFlexGrid) and its type library (VSFlex8U): a
' WinForms grid of text cells, drawn here, whose current cell is edited in a text box. Row 0 and
' column 0 are fixed (headers), as in the control. EditCell (or a key, once Editable) raises
' BeforeEdit, which may cancel; each key typed raises KeyPressEdit, which may drop it (keyAscii
' 0); Enter or leaving the box writes the cell and raises AfterEdit, Escape drops the edit. The
' designed sizes lived in the control's OcxState, which is not here, so the grid starts with the
' control's defaults: 50 rows and 10 columns.
Imports System.ComponentModel

Namespace VSFlex8U
    Public Enum AlignmentSettings
        flexAlignLeftTop = 0
        flexAlignLeftCenter = 1
        flexAlignLeftBottom = 2
        flexAlignCenterTop = 3
        flexAlignCenterCenter = 4
        flexAlignCenterBottom = 5
        flexAlignRightTop = 6
        flexAlignRightCenter = 7
        flexAlignRightBottom = 8
        flexAlignGeneral = 9
    End Enum

    Public Enum ShowSelSettings
        flexHighlightNever = 0
        flexHighlightAlways = 1
        flexHighlightWithFocus = 2
    End Enum
End Namespace

Namespace AxVSFlex8U
    Public Class _IVSFlexGridEvents_AfterEditEvent
        Public row As Integer
        Public col As Integer
        Public Sub New(ByVal row As Integer, ByVal col As Integer)
            Me.row = row : Me.col = col
        End Sub
    End Class

    Public Class _IVSFlexGridEvents_BeforeEditEvent
        Public row As Integer
        Public col As Integer
        Public cancel As Boolean
        Public Sub New(ByVal row As Integer, ByVal col As Integer, ByVal cancel As Boolean)
            Me.row = row : Me.col = col : Me.cancel = cancel
        End Sub
    End Class

    Public Class _IVSFlexGridEvents_KeyPressEditEvent
        Public row As Integer
        Public col As Integer
        Public keyAscii As Short
        Public Sub New(ByVal row As Integer, ByVal col As Integer, ByVal keyAscii As Short)
            Me.row = row : Me.col = col : Me.keyAscii = keyAscii
        End Sub
    End Class

    Public Class _IVSFlexGridEvents_KeyDownEditEvent
        Public row As Integer
        Public col As Integer
        Public keyCode As Short
        Public shift As Short
        Public Sub New(ByVal row As Integer, ByVal col As Integer, ByVal keyCode As Short, ByVal shift As Short)
            Me.row = row : Me.col = col : Me.keyCode = keyCode : Me.shift = shift
        End Sub
    End Class

    Public Class _IVSFlexGridEvents_KeyDownEvent
        Public keyCode As Short
        Public shift As Short
        Public Sub New(ByVal keyCode As Short, ByVal shift As Short)
            Me.keyCode = keyCode : Me.shift = shift
        End Sub
    End Class

    Public Class _IVSFlexGridEvents_KeyPressEvent
        Public keyAscii As Short
        Public Sub New(ByVal keyAscii As Short)
            Me.keyAscii = keyAscii
        End Sub
    End Class

    ''' <summary>The grid's workings. The forms call both TextMatrix and get_/set_TextMatrix
    ''' (the wrapper's accessor methods): the methods are here, the properties on AxVSFlexGrid.</summary>
    Public MustInherit Class FlexGridBase
        Inherits Control
        Implements ISupportInitialize

        Private Class Cell
            Public Text As String = ""
            Public ForeColor As Color = Color.Black
            Public Bold As Boolean
            Public Alignment As Integer = VSFlex8U.AlignmentSettings.flexAlignGeneral
        End Class

        Private ReadOnly Cells As New List(Of List(Of Cell))
        Private ReadOnly Widths As New List(Of Integer)
        Private mCols As Integer
        Private mRow As Integer = 1
        Private mCol As Integer = 1
        Private ReadOnly Editor As New TextBox With {.Visible = False, .BorderStyle = BorderStyle.None}
        Private EditRow, EditCol As Integer
        Private mEditText As String = ""
        Private Const RowHeight As Integer = 18
        Private Const DefaultWidthTwips As Integer = 960

        Public Event AfterEdit As EventHandler(Of _IVSFlexGridEvents_AfterEditEvent)
        Public Event BeforeEdit As EventHandler(Of _IVSFlexGridEvents_BeforeEditEvent)
        Public Event KeyPressEdit As EventHandler(Of _IVSFlexGridEvents_KeyPressEditEvent)
        Public Event KeyDownEdit As EventHandler(Of _IVSFlexGridEvents_KeyDownEditEvent)
        Public Event KeyDownEvent As EventHandler(Of _IVSFlexGridEvents_KeyDownEvent)
        Public Event KeyPressEvent As EventHandler(Of _IVSFlexGridEvents_KeyPressEvent)
        Public Event ClickEvent As EventHandler
        Public Event DblClick As EventHandler
        Public Event SelChange As EventHandler

        Public Property OcxState As AxHost.State
        ''' <summary>
        ''' DataSource is only stored: nothing here reads it, so assigning one fills no cells,
        ''' unlike the control, which binds to the data source and shows its rows.
        ''' </summary>
        Public Property DataSource As Object
        Public Property HighLight As Integer = VSFlex8U.ShowSelSettings.flexHighlightAlways
        ''' <summary>
        ''' Editable is a plain flag here, and it only lets a typed printable key start an edit (see
        ''' OnKeyPress). A mouse click or double-click never starts one, unlike the control's
        ''' keyboard-and-mouse editing setting.
        ''' </summary>
        Public Property Editable As Boolean
        ''' <summary>
        ''' MouseRow and MouseCol change only in OnMouseDown, and only when the press lands on a
        ''' cell; otherwise they keep their last values. The control's properties give the cell
        ''' under the pointer as it moves.
        ''' </summary>
        Public ReadOnly Property MouseRow As Integer
        Public ReadOnly Property MouseCol As Integer

        Public Sub New()
            DoubleBuffered = True
            BackColor = SystemColors.Window
            Controls.Add(Editor)
            AddHandler Editor.KeyPress, AddressOf Editor_KeyPress
            AddHandler Editor.KeyDown, AddressOf Editor_KeyDown
            AddHandler Editor.Leave, Sub() FinishEdit(True)
            Cols = 10
            Rows = 50
        End Sub

        Public Property Rows As Integer
            Get
                Return Cells.Count
            End Get
            Set(ByVal value As Integer)
                While Cells.Count > value
                    Cells.RemoveAt(Cells.Count - 1)
                End While
                While Cells.Count < value
                    Cells.Add(NewRow())
                End While
                Invalidate()
            End Set
        End Property

        Public Property Cols As Integer
            Get
                Return mCols
            End Get
            Set(ByVal value As Integer)
                mCols = value
                For Each cellRow In Cells
                    While cellRow.Count > value : cellRow.RemoveAt(cellRow.Count - 1) : End While
                    While cellRow.Count < value : cellRow.Add(New Cell) : End While
                Next
                While Widths.Count < value : Widths.Add(DefaultWidthTwips) : End While
                Invalidate()
            End Set
        End Property

        Private Function NewRow() As List(Of Cell)
            Return Enumerable.Range(0, mCols).Select(Function(i) New Cell).ToList()
        End Function

        Private Function CellAt(ByVal row As Integer, ByVal col As Integer) As Cell
            If row < 0 OrElse row >= Rows OrElse col < 0 OrElse col >= mCols Then Err.Raise(381, "VSFlexGrid", "Subscript out of range")
            Return Cells(row)(col)
        End Function

        Public Function get_TextMatrix(ByVal row As Integer, ByVal col As Integer) As String
            Return CellAt(row, col).Text
        End Function

        Public Sub set_TextMatrix(ByVal row As Integer, ByVal col As Integer, ByVal value As String)
            CellAt(row, col).Text = If(value, "")
            Invalidate()
        End Sub

        ''' <summary>The cell's text read as a number (0 when it holds none).</summary>
        Public Function get_ValueMatrix(ByVal row As Integer, ByVal col As Integer) As Double
            Return Val(get_TextMatrix(row, col))
        End Function

        ''' <summary>The cells numbered row by row: index = row * Cols + col.</summary>
        Public Property TextArray(ByVal index As Integer) As String
            Get
                Return get_TextMatrix(index \ mCols, index Mod mCols)
            End Get
            Set(ByVal value As String)
                set_TextMatrix(index \ mCols, index Mod mCols, value)
            End Set
        End Property

        ''' <summary>Sets a column's width, in twips.</summary>
        Public Sub set_ColWidth(ByVal col As Integer, ByVal value As Integer)
            CellAt(0, col)
            Widths(col) = value
            Invalidate()
        End Sub

        Public Function get_ColWidth(ByVal col As Integer) As Integer
            CellAt(0, col)
            Return Widths(col)
        End Function

        Public Sub set_ColAlignment(ByVal col As Integer, ByVal value As Integer)
            For Each cellRow In Cells
                cellRow(col).Alignment = value
            Next
            Invalidate()
        End Sub

        Public Property Row As Integer
            Get
                Return mRow
            End Get
            Set(ByVal value As Integer)
                [Select](value, mCol)
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return mCol
            End Get
            Set(ByVal value As Integer)
                [Select](mRow, value)
            End Set
        End Property

        ''' <summary>Makes (row, col) the current cell, which the Cell... properties change; a range
        ''' to (row2, col2) is taken as its first cell.</summary>
        Public Overloads Sub [Select](ByVal row As Integer, ByVal col As Integer, Optional ByVal row2 As Integer = -1, Optional ByVal col2 As Integer = -1)
            CellAt(row, col)
            Dim changed = row <> mRow OrElse col <> mCol
            mRow = row
            mCol = col
            Invalidate()
            If changed Then RaiseEvent SelChange(Me, EventArgs.Empty)
        End Sub

        Public Property CellForeColor As Color
            Get
                Return CellAt(mRow, mCol).ForeColor
            End Get
            Set(ByVal value As Color)
                CellAt(mRow, mCol).ForeColor = value
                Invalidate()
            End Set
        End Property

        Public Property CellFontBold As Boolean
            Get
                Return CellAt(mRow, mCol).Bold
            End Get
            Set(ByVal value As Boolean)
                CellAt(mRow, mCol).Bold = value
                Invalidate()
            End Set
        End Property

        Public Property CellAlignment As Integer
            Get
                Return CellAt(mRow, mCol).Alignment
            End Get
            Set(ByVal value As Integer)
                CellAt(mRow, mCol).Alignment = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Inserts a row at index (else at the end), its cells taken from text split at tabs.</summary>
        Public Sub AddItem(ByVal item As String, Optional ByVal index As Object = Nothing)
            Dim added = NewRow()
            Dim parts = item.Split(ControlChars.Tab)
            For i = 0 To Math.Min(parts.Length, mCols) - 1
                added(i).Text = parts(i)
            Next
            Cells.Insert(If(index Is Nothing, Rows, CInt(index)), added)
            Invalidate()
        End Sub

        Public Sub RemoveItem(ByVal index As Integer)
            CellAt(index, 0)
            Cells.RemoveAt(index)
            Invalidate()
        End Sub

        ''' <summary>The text being edited, or last edited, in the current cell.</summary>
        Public Property EditText As String
            Get
                Return If(Editor.Visible, Editor.Text, mEditText)
            End Get
            Set(ByVal value As String)
                If Editor.Visible Then Editor.Text = value Else mEditText = value
            End Set
        End Property

        ''' <summary>Starts editing the current cell, unless BeforeEdit cancels.</summary>
        Public Sub EditCell()
            If Editor.Visible OrElse mRow < 1 OrElse mCol < 1 Then Exit Sub
            Dim before As New _IVSFlexGridEvents_BeforeEditEvent(mRow, mCol, False)
            RaiseEvent BeforeEdit(Me, before)
            If before.cancel Then Exit Sub
            EditRow = mRow
            EditCol = mCol
            Editor.Bounds = CellBounds(mRow, mCol)
            Editor.Text = get_TextMatrix(mRow, mCol)
            Editor.Visible = True
            Editor.Focus()
            Editor.SelectAll()
        End Sub

        ''' <summary>Types keyAscii into the cell being edited, as a key pressed in its box.</summary>
        Private Sub Editor_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            If e.KeyChar = ControlChars.Cr OrElse e.KeyChar = ChrW(27) Then
                e.Handled = True
                FinishEdit(e.KeyChar = ControlChars.Cr)
                Exit Sub
            End If
            Dim press As New _IVSFlexGridEvents_KeyPressEditEvent(EditRow, EditCol, CShort(AscW(e.KeyChar)))
            RaiseEvent KeyPressEdit(Me, press)
            If press.keyAscii = 0 Then
                e.Handled = True
            Else
                e.KeyChar = ChrW(press.keyAscii)
            End If
        End Sub

        Private Sub Editor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            RaiseEvent KeyDownEdit(Me, New _IVSFlexGridEvents_KeyDownEditEvent(EditRow, EditCol, CShort(e.KeyCode), CShort(e.Modifiers \ Keys.Shift)))
        End Sub

        ''' <summary>Ends the edit: writes the cell and raises AfterEdit, or drops it.</summary>
        Public Sub FinishEdit(ByVal keep As Boolean)
            If Not Editor.Visible Then Exit Sub
            mEditText = Editor.Text
            Editor.Visible = False
            Focus()
            If Not keep Then Exit Sub
            set_TextMatrix(EditRow, EditCol, mEditText)
            RaiseEvent AfterEdit(Me, New _IVSFlexGridEvents_AfterEditEvent(EditRow, EditCol))
        End Sub

        Private Function CellBounds(ByVal row As Integer, ByVal col As Integer) As Rectangle
            Dim x = 0
            For c = 0 To col - 1
                x += WidthOf(c)
            Next
            Return New Rectangle(x, row * RowHeight, WidthOf(col), RowHeight)
        End Function

        Private Function WidthOf(ByVal col As Integer) As Integer
            Return CInt(Microsoft.VisualBasic.Compatibility.VB6.TwipsToPixelsX(Widths(col)))
        End Function

        Private Function HitTest(ByVal p As Point, ByRef row As Integer, ByRef col As Integer) As Boolean
            row = p.Y \ RowHeight
            Dim x = 0
            For c = 0 To mCols - 1
                x += WidthOf(c)
                If p.X < x Then col = c : Return row < Rows
            Next
            Return False
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            Dim r, c As Integer
            If HitTest(e.Location, r, c) Then
                _MouseRow = r
                _MouseCol = c
                If r >= 1 AndAlso c >= 1 Then [Select](r, c)
            End If
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent ClickEvent(Me, e)
        End Sub

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            RaiseEvent DblClick(Me, e)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            RaiseEvent KeyDownEvent(Me, New _IVSFlexGridEvents_KeyDownEvent(CShort(e.KeyCode), CShort(e.Modifiers \ Keys.Shift)))
            Select Case e.KeyCode
                Case Keys.Up : If mRow > 1 Then [Select](mRow - 1, mCol)
                Case Keys.Down : If mRow < Rows - 1 Then [Select](mRow + 1, mCol)
                Case Keys.Left : If mCol > 1 Then [Select](mRow, mCol - 1)
                Case Keys.Right : If mCol < mCols - 1 Then [Select](mRow, mCol + 1)
                Case Keys.F2, Keys.Enter : EditCell()
            End Select
        End Sub

        ''' <summary>A key typed on the grid; once Editable, a printable one starts an edit with it.</summary>
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            RaiseEvent KeyPressEvent(Me, New _IVSFlexGridEvents_KeyPressEvent(CShort(AscW(e.KeyChar))))
            If Editable AndAlso Not Char.IsControl(e.KeyChar) Then
                EditCell()
                If Editor.Visible Then
                    Editor.Text = ""
                    SendKeys.Send(e.KeyChar.ToString())
                End If
            End If
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Return (keyData And Keys.KeyCode) <> Keys.Tab OrElse MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' Only rows that fit in the control's height are drawn, and a column stops being drawn
            ' once it starts past the right edge. There are no scroll bars, so moving Row or Col
            ' beyond the visible area does not bring that cell into view, unlike the control,
            ' which scrolls to it.
            For r = 0 To Math.Min(Rows - 1, Height \ RowHeight)
                For c = 0 To mCols - 1
                    Dim bounds = CellBounds(r, c)
                    If bounds.Left > Width Then Exit For
                    Dim cell = Cells(r)(c)
                    Dim fixed = r = 0 OrElse c = 0
                    ' Only flexHighlightNever turns the highlight off here. flexHighlightWithFocus
                    ' is drawn like flexHighlightAlways even when the grid does not have focus,
                    ' whereas the control hides the highlight then.
                    Dim current = r = mRow AndAlso c = mCol AndAlso HighLight <> VSFlex8U.ShowSelSettings.flexHighlightNever
                    Dim back = If(fixed, SystemColors.Control, If(current, SystemColors.Highlight, BackColor))
                    Using brush As New SolidBrush(back)
                        e.Graphics.FillRectangle(brush, bounds)
                    End Using
                    e.Graphics.DrawRectangle(SystemPens.ControlDark, bounds)
                    ' Only the horizontal part of an alignment is used; the text is always centred
                    ' vertically, so the top and bottom settings draw like centre. The default
                    ' flexAlignGeneral (9) falls to Left even for numbers, which the control's
                    ' general alignment puts on the right.
                    Dim flags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or
                        If(cell.Alignment >= 6 AndAlso cell.Alignment <= 8, TextFormatFlags.Right,
                           If(cell.Alignment >= 3 AndAlso cell.Alignment <= 5, TextFormatFlags.HorizontalCenter, TextFormatFlags.Left))
                    Using font As New Font(Me.Font, If(cell.Bold, FontStyle.Bold, FontStyle.Regular))
                        TextRenderer.DrawText(e.Graphics, cell.Text, font, bounds,
                                              If(current AndAlso Not fixed, SystemColors.HighlightText, cell.ForeColor), flags)
                    End Using
                Next
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class AxVSFlexGrid
        Inherits FlexGridBase

        Default Public Shadows Property TextMatrix(ByVal row As Integer, ByVal col As Integer) As String
            Get
                Return MyBase.get_TextMatrix(row, col)
            End Get
            Set(ByVal value As String)
                MyBase.set_TextMatrix(row, col, value)
            End Set
        End Property

        ''' <summary>A column's width, in twips.</summary>
        Public Shadows Property ColWidth(ByVal col As Integer) As Integer
            Get
                Return MyBase.get_ColWidth(col)
            End Get
            Set(ByVal value As Integer)
                MyBase.set_ColWidth(col, value)
            End Set
        End Property
    End Class
End Namespace
