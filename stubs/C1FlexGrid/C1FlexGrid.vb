' Stand-in for the ComponentOne C1FlexGrid control, which no registry serves: a Windows Forms grid
' with a fixed header row, cell values and styles, an outline tree (node rows that collapse), subtotals,
' in-place text editing (AfterEdit), owner-draw styling (OwnerDrawCell) and printing (PrintGrid).
' Written from what TimeSheet.vb calls; only those members exist.
Option Strict On
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Globalization

Namespace C1.Win.C1FlexGrid

    <DesignerCategory("Code")>
    Public Class C1FlexGrid
        Inherits ScrollableControl
        Implements ISupportInitialize

        Private Const Indent As Integer = 14            ' outline indentation per level
        Private ReadOnly _rows As RowCollection
        Private ReadOnly _cols As ColumnCollection
        Private ReadOnly _styles As CellStyleCollection
        Private ReadOnly _tree As GridTree
        Private _redraw As Boolean = True
        Private _columnInfo As String = ""
        Private _curRow As Integer = -1, _curCol As Integer = -1
        Private _mouseRow As Integer = -1, _mouseCol As Integer = -1
        Private WithEvents _editor As New CellEditor()
        Private _editRow As Integer = -1, _editCol As Integer, _editOriginal As String
        Private WithEvents _doc As PrintDocument
        Private _printRows As List(Of Integer), _printNext As Integer

        ''' <summary>Raised for each painted (or printed) cell when DrawMode is OwnerDraw.</summary>
        Public Event OwnerDrawCell As EventHandler(Of OwnerDrawCellEventArgs)
        ''' <summary>Raised after an edit changed a cell's text; the cell then holds the String typed.</summary>
        Public Event AfterEdit As EventHandler(Of RowColEventArgs)

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            TabStop = True
            AutoScroll = True
            _rows = New RowCollection(Me)
            _cols = New ColumnCollection(Me)
            _styles = New CellStyleCollection(Me)
            _tree = New GridTree(Me)
            _rows.Count = 1
            _cols.Count = 10
            _editor.Visible = False
            _editor.BorderStyle = BorderStyle.None
            Controls.Add(_editor)
        End Sub

#Region "Properties"
        Public Property AllowDragging As AllowDraggingEnum
        Public Property AutoResize As Boolean
        Public Property SelectionMode As SelectionModeEnum
        ''' <summary>Kept as given; its content is not interpreted.</summary>
        Public Property StyleInfo As String = ""

        Private _drawMode As DrawModeEnum
        Public Property DrawMode As DrawModeEnum
            Get
                Return _drawMode
            End Get
            Set(value As DrawModeEnum)
                _drawMode = value : Repaint()
            End Set
        End Property

        ''' <summary>Kept as given; its first number sets the column count.</summary>
        Public Property ColumnInfo As String
            Get
                Return _columnInfo
            End Get
            Set(value As String)
                _columnInfo = value
                Dim n As Integer
                If Integer.TryParse(value.Split(","c)(0), n) Then _cols.Count = n
            End Set
        End Property

        Public ReadOnly Property Rows As RowCollection
            Get
                Return _rows
            End Get
        End Property

        Public ReadOnly Property Cols As ColumnCollection
            Get
                Return _cols
            End Get
        End Property

        Public ReadOnly Property Styles As CellStyleCollection
            Get
                Return _styles
            End Get
        End Property

        Public ReadOnly Property Tree As GridTree
            Get
                Return _tree
            End Get
        End Property

        ''' <summary>Row under the mouse pointer, -1 when none (row 0 is the header).</summary>
        Public ReadOnly Property MouseRow As Integer
            Get
                Return _mouseRow
            End Get
        End Property

        ''' <summary>Column under the mouse pointer, -1 when none.</summary>
        Public ReadOnly Property MouseCol As Integer
            Get
                Return _mouseCol
            End Get
        End Property

        ''' <summary>False stops painting; True repaints.</summary>
        Public Property Redraw As Boolean
            Get
                Return _redraw
            End Get
            Set(value As Boolean)
                _redraw = value
                If value Then Changed()
            End Set
        End Property

        ''' <summary>A cell's value; Nothing when never set.</summary>
        Default Public Property Item(row As Integer, col As Integer) As Object
            Get
                Return _rows(row)(col)
            End Get
            Set(value As Object)
                _rows(row)(col) = value
            End Set
        End Property
#End Region

#Region "Methods"
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Changed()
        End Sub

        ''' <summary>Appends a row holding items(0 .. Cols.Count - 1); further items are ignored.</summary>
        Public Function AddItem(items As Object()) As Row
            Dim row As Row = _rows.Insert(_rows.Count)
            For c As Integer = 0 To Math.Min(items.Length, _cols.Count) - 1
                If items(c) IsNot Nothing Then row.GetCell(c).Value = items(c)
            Next
            Changed()
            Return row
        End Function

        Public Function GetCellRange(row As Integer, col As Integer) As CellRange
            Return New CellRange(Me, row, col, row, col)
        End Function

        Public Function GetCellRange(row1 As Integer, col1 As Integer, row2 As Integer, col2 As Integer) As CellRange
            Return New CellRange(Me, row1, col1, row2, col2)
        End Function

        ''' <summary>Gives one cell the style (shared, not copied); Nothing removes the cell's style.</summary>
        Public Sub SetCellStyle(row As Integer, col As Integer, style As CellStyle)
            _rows(row).GetCell(col).Style = style
            Repaint()
        End Sub

        ''' <summary>From (row, col) to the end: removes cell values, cell styles and user data, the row
        ''' styles of those rows and the column styles of those columns. Sizes, visibility, editing
        ''' flags and row/column counts stay.</summary>
        Public Sub Clear(flags As ClearFlags, row As Integer, col As Integer)
            ClearCells(row, col)
            For r As Integer = row To _rows.Count - 1
                _rows(r).RowStyle = Nothing
            Next
            For c As Integer = col To _cols.Count - 1
                _cols(c).ColStyle = Nothing
            Next
            Changed()
        End Sub

        Friend Sub ClearCells(row As Integer, col As Integer)
            For r As Integer = row To _rows.Count - 1
                Dim cells As Dictionary(Of Integer, Cell) = _rows(r).Cells
                For Each key As Integer In New List(Of Integer)(cells.Keys)
                    If key >= col Then cells.Remove(key)
                Next
            Next
        End Sub

        ''' <summary>Sets the column's width to fit the widest text in it (all rows, header included).</summary>
        Public Sub AutoSizeCol(col As Integer)
            Dim width As Integer = 20
            Using g As Graphics = CreateGraphics()
                For r As Integer = 0 To _rows.Count - 1
                    Dim w As Integer = CInt(Math.Ceiling(g.MeasureString(CellText(Me(r, col)), ResolveStyle(r, col).Font).Width)) + 6
                    If col = _tree.Column AndAlso r > 0 Then w += 3 + TreeLevel(r) * Indent + 12
                    width = Math.Max(width, w)
                Next
            End Using
            _cols(col).Width = width
        End Sub

        ''' <summary>Groups consecutive data rows (rows that are not nodes) having the same groupOn value and
        ''' inserts above each group a node row of the given level holding the sum of their totalOn values
        ''' and, in column groupOn, String.Format(caption, value). Node rows are never counted; with no
        ''' data rows nothing is added.</summary>
        Public Sub Subtotal(aggregate As AggregateEnum, level As Integer, groupOn As Integer, totalOn As Integer, caption As String)
            Dim r As Integer = 1
            While r < _rows.Count
                If _rows(r).IsNode Then r += 1 : Continue While
                Dim key As Object = Me(r, groupOn), first As Integer = r, sum As Double = 0
                While r < _rows.Count AndAlso Not _rows(r).IsNode AndAlso Object.Equals(Me(r, groupOn), key)
                    Dim v As Double
                    If Double.TryParse(CellText(Me(r, totalOn)), NumberStyles.Any, CultureInfo.CurrentCulture, v) Then sum += v
                    r += 1
                End While
                Dim total As Row = _rows.Insert(first)
                total.IsNode = True
                total.Node.Level = level
                total(totalOn) = sum
                total(groupOn) = String.Format(caption, key)
                r += 1
            End While
            Changed()
        End Sub

        ''' <summary>Prints the displayed rows and visible columns, header on every page, scaled down to the
        ''' page width when wider. ShowPageSetupDialog asks first (Cancel stops); ShowPreviewDialog
        ''' previews instead of printing. Page settings are kept between calls.</summary>
        Public Sub PrintGrid(docName As String, flags As PrintGridFlags)
            If _doc Is Nothing Then _doc = New PrintDocument()
            _doc.DocumentName = docName
            If (flags And PrintGridFlags.ShowPageSetupDialog) <> 0 Then
                Using dlg As New PageSetupDialog()
                    dlg.Document = _doc
                    If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
                End Using
            End If
            If (flags And PrintGridFlags.ShowPreviewDialog) <> 0 Then
                Using dlg As New PrintPreviewDialog()
                    dlg.Document = _doc
                    dlg.ShowDialog(Me)
                End Using
            Else
                _doc.Print()
            End If
        End Sub
#End Region

#Region "Layout"
        Friend Sub Repaint()
            If _redraw Then Invalidate()
        End Sub

        ''' <summary>Called when sizes or row visibility change: updates the scroll area and repaints.</summary>
        Friend Sub Changed()
            If Not _redraw Then Return
            Dim width As Integer = 0
            For Each c As Integer In VisibleCols()
                width += _cols(c).Width
            Next
            AutoScrollMinSize = New Size(width, (DisplayedRows().Count + 1) * _rows.DefaultSize)
            Invalidate()
        End Sub

        Private Shared Function LevelOf(row As Row) As Integer
            Return If(row.IsNode, row.Node.Level, Integer.MaxValue)
        End Function

        ''' <summary>Rows below the header that show: Visible and not under a collapsed node.</summary>
        Private Function DisplayedRows() As List(Of Integer)
            Dim list As New List(Of Integer), hideBelow As Integer = -1
            For r As Integer = 1 To _rows.Count - 1
                Dim row As Row = _rows(r), level As Integer = LevelOf(row)
                If hideBelow >= 0 AndAlso level > hideBelow Then Continue For
                hideBelow = If(row.IsNode AndAlso row.Node.Collapsed, level, -1)
                If row.Visible Then list.Add(r)
            Next
            Return list
        End Function

        Private Function VisibleCols() As List(Of Integer)
            Dim list As New List(Of Integer)
            For c As Integer = 0 To _cols.Count - 1
                If _cols(c).Visible Then list.Add(c)
            Next
            Return list
        End Function

        ''' <summary>Outline depth drawn in the tree column: a node's level, or one more than the node above.</summary>
        Private Function TreeLevel(r As Integer) As Integer
            For i As Integer = r To 1 Step -1
                If _rows(i).IsNode Then Return _rows(i).Node.Level + If(i = r, 0, 1)
            Next
            Return 0
        End Function

        Private Function NodeHasChildren(r As Integer) As Boolean
            Return _rows(r).IsNode AndAlso r + 1 < _rows.Count AndAlso LevelOf(_rows(r + 1)) > _rows(r).Node.Level
        End Function

        ''' <summary>The cell's rectangle in client coordinates, or Empty when it is not shown.</summary>
        Private Function CellBounds(r As Integer, c As Integer) As Rectangle
            If r < 0 OrElse c < 0 OrElse r >= _rows.Count OrElse c >= _cols.Count OrElse Not _cols(c).Visible Then Return Rectangle.Empty
            Dim h As Integer = _rows.DefaultSize, y As Integer = 0
            If r > 0 Then
                Dim k As Integer = DisplayedRows().IndexOf(r)
                If k < 0 Then Return Rectangle.Empty
                y = (k + 1) * h + AutoScrollPosition.Y
            End If
            Dim x As Integer = AutoScrollPosition.X
            For i As Integer = 0 To c - 1
                If _cols(i).Visible Then x += _cols(i).Width
            Next
            Return New Rectangle(x, y, _cols(c).Width, h)
        End Function

        ''' <summary>The (row, col) at a client point; -1 for either when outside the cells.</summary>
        Private Sub CellAt(p As Point, ByRef row As Integer, ByRef col As Integer)
            row = -1 : col = -1
            Dim x As Integer = p.X - AutoScrollPosition.X
            For Each c As Integer In VisibleCols()
                If x >= 0 AndAlso x < _cols(c).Width Then col = c : Exit For
                x -= _cols(c).Width
            Next
            Dim h As Integer = _rows.DefaultSize
            If p.Y >= 0 AndAlso p.Y < h Then
                row = 0
            ElseIf p.Y >= h Then
                Dim k As Integer = (p.Y - AutoScrollPosition.Y - h) \ h, shown As List(Of Integer) = DisplayedRows()
                If k < shown.Count Then row = shown(k)
            End If
            If row < 0 OrElse col < 0 Then row = -1 : col = -1
        End Sub

        Private Function TreeBox(r As Integer, cell As Rectangle) As Rectangle
            Return New Rectangle(cell.X + 3 + TreeLevel(r) * Indent, cell.Y + (cell.Height - 9) \ 2, 9, 9)
        End Function

        Private Sub EnsureVisible(r As Integer, c As Integer)
            Dim b As Rectangle = CellBounds(r, c)
            If b.IsEmpty Then Return
            Dim sx As Integer = -AutoScrollPosition.X, sy As Integer = -AutoScrollPosition.Y, view As Size = ClientSize
            If r > 0 AndAlso b.Y < _rows.DefaultSize Then
                sy -= _rows.DefaultSize - b.Y
            ElseIf b.Bottom > view.Height Then
                sy += b.Bottom - view.Height
            End If
            If b.X < 0 Then
                sx += b.X
            ElseIf b.Right > view.Width Then
                sx += Math.Min(b.Right - view.Width, b.X)
            End If
            AutoScrollPosition = New Point(sx, sy)
            Invalidate()
        End Sub
#End Region

#Region "Painting"
        Private Shared Function CellText(v As Object) As String
            If TypeOf v Is Date Then Return DirectCast(v, Date).ToShortDateString()
            Return Convert.ToString(v, CultureInfo.CurrentCulture)
        End Function

        ''' <summary>The style a cell is painted with: grid defaults, then the column's, the row's and the
        ''' cell's styles, then the OwnerDrawCell replacement; each overrides only what it sets. The header
        ''' row takes header defaults and only the cell and owner-draw styles.</summary>
        Private Function ResolveStyle(r As Integer, c As Integer) As CellStyle
            Dim st As New CellStyle(Nothing)
            st.Font = Font
            st.TextAlign = TextAlignEnum.LeftCenter
            If r = 0 Then
                st.BackColor = SystemColors.Control : st.ForeColor = SystemColors.ControlText
            Else
                st.BackColor = BackColor : st.ForeColor = ForeColor
                If _cols(c).ColStyle IsNot Nothing Then _cols(c).ColStyle.ApplyTo(st)
                If _rows(r).RowStyle IsNot Nothing Then _rows(r).RowStyle.ApplyTo(st)
            End If
            Dim cs As CellStyle = _rows(r).CellStyleAt(c)
            If cs IsNot Nothing Then cs.ApplyTo(st)
            If _drawMode = DrawModeEnum.OwnerDraw Then
                Dim e As New OwnerDrawCellEventArgs(r, c, st)
                RaiseEvent OwnerDrawCell(Me, e)
                If e.Style IsNot Nothing AndAlso e.Style IsNot st Then e.Style.ApplyTo(st)
            End If
            Return st
        End Function

        Private Sub DrawRow(g As Graphics, r As Integer, cols As List(Of Integer), x As Integer, y As Integer, maxX As Integer, screen As Boolean)
            For Each c As Integer In cols
                Dim w As Integer = _cols(c).Width
                If x + w > 0 AndAlso x < maxX Then DrawCell(g, r, c, New Rectangle(x, y, w, _rows.DefaultSize), screen)
                x += w
            Next
        End Sub

        Private Sub DrawCell(g As Graphics, r As Integer, c As Integer, b As Rectangle, screen As Boolean)
            Dim st As CellStyle = ResolveStyle(r, c)
            Using back As New SolidBrush(st.BackColor)
                g.FillRectangle(back, b)
            End Using
            Dim text As New Rectangle(b.X + 2, b.Y, b.Width - 4, b.Height)
            If r > 0 AndAlso c = _tree.Column Then
                Dim box As Rectangle = TreeBox(r, b)
                If screen AndAlso NodeHasChildren(r) Then
                    g.FillRectangle(Brushes.White, box)
                    g.DrawRectangle(Pens.Gray, box)
                    g.DrawLine(Pens.Black, box.X + 2, box.Y + 4, box.Right - 2, box.Y + 4)
                    If _rows(r).Node.Collapsed Then g.DrawLine(Pens.Black, box.X + 4, box.Y + 2, box.X + 4, box.Bottom - 2)
                End If
                text = New Rectangle(box.Right + 3, b.Y, Math.Max(0, b.Right - box.Right - 5), b.Height)
            End If
            Using fmt As New StringFormat(StringFormatFlags.NoWrap), fore As New SolidBrush(st.ForeColor)
                fmt.LineAlignment = StringAlignment.Center
                fmt.Alignment = If(st.TextAlign = TextAlignEnum.CenterCenter, StringAlignment.Center, StringAlignment.Near)
                fmt.Trimming = StringTrimming.EllipsisCharacter
                g.DrawString(CellText(Me(r, c)), st.Font, fore, text, fmt)
            End Using
            Using line As New Pen(If(r = 0, SystemColors.ControlDark, Color.Silver))
                g.DrawLine(line, b.Right - 1, b.Top, b.Right - 1, b.Bottom - 1)
                g.DrawLine(line, b.Left, b.Bottom - 1, b.Right - 1, b.Bottom - 1)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If Not _redraw Then Return
            Dim g As Graphics = e.Graphics, h As Integer = _rows.DefaultSize
            g.Clear(BackColor)
            Dim cols As List(Of Integer) = VisibleCols(), shown As List(Of Integer) = DisplayedRows()
            Dim x As Integer = AutoScrollPosition.X, height As Integer = ClientSize.Height
            ' Only the rows in view are drawn; the header is drawn last, over any row scrolled under it.
            Dim first As Integer = Math.Max(0, -AutoScrollPosition.Y \ h - 1)
            For k As Integer = first To shown.Count - 1
                Dim y As Integer = (k + 1) * h + AutoScrollPosition.Y
                If y >= height Then Exit For
                If y > 0 Then DrawRow(g, shown(k), cols, x, y, ClientSize.Width, True)
            Next
            DrawRow(g, 0, cols, x, 0, ClientSize.Width, True)
            Dim cur As Rectangle = CellBounds(_curRow, _curCol)
            If _curRow > 0 AndAlso Not cur.IsEmpty AndAlso cur.Y >= h Then
                Using p As New Pen(SystemColors.Highlight, 2)
                    g.DrawRectangle(p, cur.X + 1, cur.Y + 1, cur.Width - 2, cur.Height - 2)
                End Using
            End If
            MyBase.OnPaint(e)
        End Sub

        Protected Overrides Sub OnScroll(se As ScrollEventArgs)
            EndEdit(True)
            MyBase.OnScroll(se)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            EndEdit(True)
            MyBase.OnMouseWheel(e)
            Invalidate()
        End Sub
#End Region

#Region "Printing"
        Private Sub Doc_BeginPrint(sender As Object, e As PrintEventArgs) Handles _doc.BeginPrint
            _printRows = DisplayedRows()
            _printNext = 0
        End Sub

        Private Sub Doc_PrintPage(sender As Object, e As PrintPageEventArgs) Handles _doc.PrintPage
            Dim cols As List(Of Integer) = VisibleCols(), width As Integer = 0, h As Integer = _rows.DefaultSize
            For Each c As Integer In cols
                width += _cols(c).Width
            Next
            Dim m As Rectangle = e.MarginBounds
            Dim scale As Single = Math.Min(1.0F, CSng(m.Width / Math.Max(1, width)))
            Dim count As Integer = Math.Min(_printRows.Count - _printNext, Math.Max(1, CInt(Math.Floor(m.Height / scale / h)) - 1))
            Dim used As New Size(CInt(Math.Ceiling(width * scale)), CInt(Math.Ceiling((count + 1) * h * scale)))
            ' The page is drawn on a bitmap (2 pixels per 1/100 inch) and then onto the printer page:
            ' Mono's CUPS printing misplaces text drawn straight onto the page (offsets and sizes x 100/72).
            ' The bitmap says 100 dpi so fonts convert at 1 pixel per 1/100 inch before the x2 scale.
            Using bmp As New Bitmap(used.Width * 2, used.Height * 2)
                bmp.SetResolution(100, 100)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    g.ScaleTransform(2 * scale, 2 * scale)
                    DrawRow(g, 0, cols, 0, 0, Integer.MaxValue, False)
                    For n As Integer = 1 To count
                        DrawRow(g, _printRows(_printNext), cols, 0, n * h, Integer.MaxValue, False)
                        _printNext += 1
                    Next
                End Using
                e.Graphics.DrawImage(bmp, New Rectangle(m.Location, used))
            End Using
            e.HasMorePages = _printNext < _printRows.Count
        End Sub
#End Region

#Region "Mouse, keyboard and editing"
        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            CellAt(e.Location, _mouseRow, _mouseCol)
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            _mouseRow = -1 : _mouseCol = -1
            MyBase.OnMouseLeave(e)
        End Sub

        ''' <summary>A press on a +/- box toggles the node; on a cell it makes the cell current.</summary>
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            EndEdit(True)
            Focus()
            Dim r, c As Integer
            CellAt(e.Location, r, c)
            If e.Button = MouseButtons.Left AndAlso r > 0 Then
                If c = _tree.Column AndAlso NodeHasChildren(r) AndAlso TreeBox(r, CellBounds(r, c)).Contains(e.Location) Then
                    _rows(r).Node.Collapsed = Not _rows(r).Node.Collapsed
                Else
                    _curRow = r : _curCol = c
                    Invalidate()
                End If
            End If
            MyBase.OnMouseDown(e)
        End Sub

        ''' <summary>A click on the current cell opens the editor when the cell may be edited.</summary>
        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim r, c As Integer
            CellAt(e.Location, r, c)
            If e.Button = MouseButtons.Left AndAlso r = _curRow AndAlso c = _curCol Then BeginEdit(Nothing)
        End Sub

        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Select Case keyData
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right : Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            Select Case e.KeyData
                Case Keys.F2 : BeginEdit(Nothing)
                Case Keys.Up : MoveCurrent(-1, 0)
                Case Keys.Down : MoveCurrent(1, 0)
                Case Keys.Left : MoveCurrent(0, -1)
                Case Keys.Right : MoveCurrent(0, 1)
            End Select
            MyBase.OnKeyDown(e)
        End Sub

        ''' <summary>Typing a character starts editing with that character.</summary>
        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If Not e.Handled AndAlso Not Char.IsControl(e.KeyChar) Then BeginEdit(e.KeyChar.ToString()) : e.Handled = True
        End Sub

        Private Sub MoveCurrent(dr As Integer, dc As Integer)
            Dim shown As List(Of Integer) = DisplayedRows(), cols As List(Of Integer) = VisibleCols()
            If shown.Count = 0 OrElse cols.Count = 0 Then Return
            Dim k As Integer = Math.Max(0, Math.Min(shown.Count - 1, shown.IndexOf(_curRow) + dr))
            Dim j As Integer = Math.Max(0, Math.Min(cols.Count - 1, cols.IndexOf(_curCol) + dc))
            _curRow = shown(k) : _curCol = cols(j)
            EnsureVisible(_curRow, _curCol)
        End Sub

        Private Function CanEdit(r As Integer, c As Integer) As Boolean
            Return r > 0 AndAlso r < _rows.Count AndAlso c >= 0 AndAlso c < _cols.Count AndAlso
                   _rows(r).AllowEditing AndAlso _cols(c).AllowEditing
        End Function

        ''' <summary>Opens the editor on the current cell, holding text, or the cell's text when Nothing.</summary>
        Private Sub BeginEdit(text As String)
            If Not CanEdit(_curRow, _curCol) Then Return
            EnsureVisible(_curRow, _curCol)
            Dim b As Rectangle = CellBounds(_curRow, _curCol)
            If b.IsEmpty Then Return
            Dim st As CellStyle = ResolveStyle(_curRow, _curCol)
            _editRow = _curRow : _editCol = _curCol
            _editOriginal = CellText(Me(_curRow, _curCol))
            _editor.Font = st.Font
            _editor.BackColor = Color.White
            _editor.ForeColor = st.ForeColor
            _editor.TextAlign = If(st.TextAlign = TextAlignEnum.CenterCenter, HorizontalAlignment.Center, HorizontalAlignment.Left)
            _editor.Bounds = New Rectangle(b.X + 2, b.Y + 2, b.Width - 4, b.Height - 4)
            _editor.Text = If(text, _editOriginal)
            _editor.Visible = True
            _editor.Focus()
            If text Is Nothing Then _editor.SelectAll() Else _editor.SelectionStart = _editor.Text.Length
        End Sub

        ''' <summary>Closes the editor. On commit a changed text is stored (as a String) and AfterEdit raised;
        ''' an unchanged text counts as a cancel.</summary>
        Private Sub EndEdit(commit As Boolean)
            If _editRow < 0 Then Return
            Dim r As Integer = _editRow, c As Integer = _editCol, text As String = _editor.Text
            _editRow = -1
            If _editor.Focused Then Focus()
            _editor.Visible = False
            If commit AndAlso text <> _editOriginal AndAlso r < _rows.Count Then
                Me(r, c) = text
                RaiseEvent AfterEdit(Me, New RowColEventArgs(r, c))
            End If
            Invalidate()
        End Sub

        Private Sub Editor_KeyDown(sender As Object, e As KeyEventArgs) Handles _editor.KeyDown
            If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Escape Then
                e.SuppressKeyPress = True
                EndEdit(e.KeyCode = Keys.Enter)
            End If
        End Sub

        Private Sub Editor_Leave(sender As Object, e As EventArgs) Handles _editor.Leave
            EndEdit(True)
        End Sub

        ''' <summary>The in-place editor; it keeps Enter and Escape from the form's accept/cancel buttons.</summary>
        Private Class CellEditor
            Inherits TextBox
            Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
                Return keyData = Keys.Enter OrElse keyData = Keys.Escape OrElse MyBase.IsInputKey(keyData)
            End Function
        End Class
#End Region

    End Class

End Namespace
