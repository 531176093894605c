' Stand-in for the ComponentOne C1FlexGrid control, which no registry serves: the rows, columns,
' styles, tree nodes, cell ranges, event arguments and enums the time sheet (TimeSheet.vb) uses.
' Written from the callers only; the control itself is in C1FlexGrid.vb.
Option Strict On

Namespace C1.Win.C1FlexGrid

    Public Enum AllowDraggingEnum
        None
    End Enum

    Public Enum TreeStyleFlags
        Simple
    End Enum

    Public Enum AggregateEnum
        Sum
    End Enum

    Public Enum SelectionModeEnum
        Cell
    End Enum

    ''' <summary>All = cell values, cell styles, user data, row and column styles.</summary>
    Public Enum ClearFlags
        All
    End Enum

    Public Enum TextAlignEnum
        LeftCenter
        CenterCenter
    End Enum

    Public Enum DrawModeEnum
        Normal
        OwnerDraw
    End Enum

    <Flags>
    Public Enum PrintGridFlags
        None = 0
        ShowPageSetupDialog = 1
        ShowPreviewDialog = 2
    End Enum

    Public Class RowColEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Col As Integer
        Public Sub New(row As Integer, col As Integer)
            Me.Row = row : Me.Col = col
        End Sub
    End Class

    ''' <summary>Style holds the style the cell will be painted with; a handler may replace it, and the
    ''' replacement then overrides only the properties it sets.</summary>
    Public Class OwnerDrawCellEventArgs
        Inherits RowColEventArgs
        Public Property Style As CellStyle
        Public Sub New(row As Integer, col As Integer, style As CellStyle)
            MyBase.New(row, col)
            Me.Style = style
        End Sub
    End Class

    ''' <summary>A set of display properties; only the properties that were set override lower styles.</summary>
    Public Class CellStyle
        Private ReadOnly _grid As C1FlexGrid
        Private _fore, _back As Color?
        Private _font As Font
        Private _align As TextAlignEnum?

        Friend Sub New(grid As C1FlexGrid)
            _grid = grid
        End Sub

        Public Property ForeColor As Color
            Get
                Return _fore.GetValueOrDefault(Color.Empty)
            End Get
            Set(value As Color)
                _fore = value : Changed()
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _back.GetValueOrDefault(Color.Empty)
            End Get
            Set(value As Color)
                _back = value : Changed()
            End Set
        End Property

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value : Changed()
            End Set
        End Property

        Public Property TextAlign As TextAlignEnum
            Get
                Return _align.GetValueOrDefault(TextAlignEnum.LeftCenter)
            End Get
            Set(value As TextAlignEnum)
                _align = value : Changed()
            End Set
        End Property

        ''' <summary>Copies the properties set in this style onto target.</summary>
        Friend Sub ApplyTo(target As CellStyle)
            If _fore.HasValue Then target._fore = _fore
            If _back.HasValue Then target._back = _back
            If _font IsNot Nothing Then target._font = _font
            If _align.HasValue Then target._align = _align
        End Sub

        Friend Function Clone() As CellStyle
            Dim copy As New CellStyle(_grid)
            ApplyTo(copy)
            Return copy
        End Function

        Private Sub Changed()
            If _grid IsNot Nothing Then _grid.Repaint()
        End Sub
    End Class

    ''' <summary>Named styles. Item returns Nothing for a name never added; Add replaces an existing name
    ''' with a new empty style.</summary>
    Public Class CellStyleCollection
        Private ReadOnly _grid As C1FlexGrid
        Private ReadOnly _styles As New Dictionary(Of String, CellStyle)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(grid As C1FlexGrid)
            _grid = grid
        End Sub

        Default Public ReadOnly Property Item(name As String) As CellStyle
            Get
                Dim st As CellStyle = Nothing
                _styles.TryGetValue(name, st)
                Return st
            End Get
        End Property

        Public Function Add(name As String) As CellStyle
            Dim st As New CellStyle(_grid)
            _styles(name) = st
            Return st
        End Function
    End Class

    Friend Class Cell
        Public Value As Object
        Public Style As CellStyle
        Public UserData As Object
    End Class

    Public Class Node
        Private ReadOnly _grid As C1FlexGrid
        Private _level As Integer, _collapsed As Boolean

        Friend Sub New(grid As C1FlexGrid)
            _grid = grid
        End Sub

        Public Property Level As Integer
            Get
                Return _level
            End Get
            Set(value As Integer)
                _level = value : _grid.Changed()
            End Set
        End Property

        ''' <summary>True hides the rows below this node down to the next row of the same or a lower level.</summary>
        Public Property Collapsed As Boolean
            Get
                Return _collapsed
            End Get
            Set(value As Boolean)
                _collapsed = value : _grid.Changed()
            End Set
        End Property
    End Class

    Public Class Row
        Private ReadOnly _grid As C1FlexGrid
        Private _isNode As Boolean, _visible As Boolean = True
        Friend ReadOnly Cells As New Dictionary(Of Integer, Cell)
        Friend RowStyle As CellStyle
        Friend IndexValue As Integer

        Friend Sub New(grid As C1FlexGrid)
            _grid = grid
            Node = New Node(grid)
        End Sub

        Public ReadOnly Property Index As Integer
            Get
                Return IndexValue
            End Get
        End Property

        Default Public Property Item(col As Integer) As Object
            Get
                Dim c As Cell = Nothing
                If Cells.TryGetValue(col, c) Then Return c.Value
                Return Nothing
            End Get
            Set(value As Object)
                GetCell(col).Value = value : _grid.Repaint()
            End Set
        End Property

        Friend Function GetCell(col As Integer) As Cell
            Dim c As Cell = Nothing
            If Not Cells.TryGetValue(col, c) Then c = New Cell() : Cells(col) = c
            Return c
        End Function

        Friend Function CellStyleAt(col As Integer) As CellStyle
            Dim c As Cell = Nothing
            If Cells.TryGetValue(col, c) Then Return c.Style
            Return Nothing
        End Function

        Public Property IsNode As Boolean
            Get
                Return _isNode
            End Get
            Set(value As Boolean)
                _isNode = value : _grid.Changed()
            End Set
        End Property

        ''' <summary>The row's outline node (Level, Collapsed); meaningful when IsNode is True.</summary>
        Public ReadOnly Property Node As Node

        Public Property AllowEditing As Boolean = True

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : _grid.Changed()
            End Set
        End Property

        ''' <summary>The row's own style (created on first use), applied to all its cells.</summary>
        Public ReadOnly Property StyleNew As CellStyle
            Get
                If RowStyle Is Nothing Then RowStyle = New CellStyle(_grid)
                Return RowStyle
            End Get
        End Property
    End Class

    ''' <summary>The grid's rows, row 0 being the fixed header row.</summary>
    Public Class RowCollection
        Private ReadOnly _grid As C1FlexGrid
        Private ReadOnly _list As New List(Of Row)
        Private _defaultSize As Integer = 17

        Friend Sub New(grid As C1FlexGrid)
            _grid = grid
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Return _list(index)
            End Get
        End Property

        ''' <summary>Setting it removes rows from the end or appends empty rows.</summary>
        Public Property Count As Integer
            Get
                Return _list.Count
            End Get
            Set(value As Integer)
                If value < _list.Count Then _list.RemoveRange(value, _list.Count - value)
                While _list.Count < value
                    Insert(_list.Count)
                End While
                _grid.Changed()
            End Set
        End Property

        ''' <summary>Height of every row in pixels.</summary>
        Public Property DefaultSize As Integer
            Get
                Return _defaultSize
            End Get
            Set(value As Integer)
                _defaultSize = value : _grid.Changed()
            End Set
        End Property

        Friend Function Insert(index As Integer) As Row
            Dim r As New Row(_grid)
            _list.Insert(index, r)
            For i As Integer = index To _list.Count - 1
                _list(i).IndexValue = i
            Next
            Return r
        End Function
    End Class

    Public Class Column
        Private ReadOnly _grid As C1FlexGrid
        Private _visible As Boolean = True, _width As Integer = 75
        Friend ColStyle As CellStyle

        Friend Sub New(grid As C1FlexGrid)
            _grid = grid
        End Sub

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : _grid.Changed()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value : _grid.Changed()
            End Set
        End Property

        Public Property AllowEditing As Boolean = True
        Public Property AllowMerging As Boolean

        ''' <summary>The column's style, created on first use (same object as StyleNew).</summary>
        Public ReadOnly Property Style As CellStyle
            Get
                Return StyleNew
            End Get
        End Property

        Public ReadOnly Property StyleNew As CellStyle
            Get
                If ColStyle Is Nothing Then ColStyle = New CellStyle(_grid)
                Return ColStyle
            End Get
        End Property
    End Class

    Public Class ColumnCollection
        Private ReadOnly _grid As C1FlexGrid
        Private ReadOnly _list As New List(Of Column)

        Friend Sub New(grid As C1FlexGrid)
            _grid = grid
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return _list(index)
            End Get
        End Property

        ''' <summary>Setting it removes columns (and their cells) from the end or appends new columns.</summary>
        Public Property Count As Integer
            Get
                Return _list.Count
            End Get
            Set(value As Integer)
                If value < _list.Count Then
                    _list.RemoveRange(value, _list.Count - value)
                    _grid.ClearCells(0, value)
                End If
                While _list.Count < value
                    _list.Add(New Column(_grid))
                End While
                _grid.Changed()
            End Set
        End Property
    End Class

    ''' <summary>The outline settings: the column where it is drawn and Show(level).</summary>
    Public Class GridTree
        Private ReadOnly _grid As C1FlexGrid
        Private _column As Integer = -1

        Friend Sub New(grid As C1FlexGrid)
            _grid = grid
        End Sub

        Public Property Style As TreeStyleFlags

        Public Property Column As Integer
            Get
                Return _column
            End Get
            Set(value As Integer)
                _column = value : _grid.Changed()
            End Set
        End Property

        ''' <summary>Expands the nodes above level and collapses those at level or deeper.</summary>
        Public Sub Show(level As Integer)
            For r As Integer = 1 To _grid.Rows.Count - 1
                Dim n As Node = _grid.Rows(r).Node
                If _grid.Rows(r).IsNode Then n.Collapsed = n.Level >= level
            Next
        End Sub
    End Class

    ''' <summary>A block of cells (corners included) as returned by C1FlexGrid.GetCellRange.</summary>
    Public Class CellRange
        Private ReadOnly _grid As C1FlexGrid
        Private ReadOnly _r1, _c1, _r2, _c2 As Integer
        Private _style As CellStyle

        Friend Sub New(grid As C1FlexGrid, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            _grid = grid
            _r1 = Math.Min(r1, r2) : _r2 = Math.Max(r1, r2)
            _c1 = Math.Min(c1, c2) : _c2 = Math.Max(c1, c2)
        End Sub

        ''' <summary>A new style for all the cells of the range, starting as a copy of the first cell's
        ''' own style, so successive calls add up. Repeated calls on one CellRange return the same style.</summary>
        Public ReadOnly Property StyleNew As CellStyle
            Get
                If _style Is Nothing Then
                    Dim old As CellStyle = _grid.Rows(_r1).CellStyleAt(_c1)
                    _style = If(old Is Nothing, New CellStyle(_grid), old.Clone())
                    For r As Integer = _r1 To _r2
                        For c As Integer = _c1 To _c2
                            _grid.Rows(r).GetCell(c).Style = _style
                        Next
                    Next
                    _grid.Repaint()
                End If
                Return _style
            End Get
        End Property

        ''' <summary>Any object kept per cell; reading gives the first cell's, writing sets every cell's.</summary>
        Public Property UserData As Object
            Get
                Dim c As Cell = Nothing
                If _grid.Rows(_r1).Cells.TryGetValue(_c1, c) Then Return c.UserData
                Return Nothing
            End Get
            Set(value As Object)
                For r As Integer = _r1 To _r2
                    For c As Integer = _c1 To _c2
                        _grid.Rows(r).GetCell(c).UserData = value
                    Next
                Next
            End Set
        End Property
    End Class

End Namespace
