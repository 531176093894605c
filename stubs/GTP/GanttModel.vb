' Stand-in for the PlexityHide GTP Gantt component (PlexityHide.GTP), which no registry serves.
' Written from its callers in TimeSheetForProject (Gant.vb and Gant.Designer.vb): only the members
' they use. This file holds the model: grid columns, cell layouts, grid nodes and cells, Gantt rows,
' layers, time items, their layouts and texts, and the date scaler. Gantt.vb holds the control that
' draws and prints them. Properties the callers only set are plain auto-properties that keep a value.
Imports System.Collections.ObjectModel
Imports System.Drawing.Drawing2D

Namespace PlexityHide.GTP

    Public Enum CellType
        [Default]
    End Enum

    Public Enum BrushKind
        Solid
        Horizontal
        RadialGradient
    End Enum

    Public Enum TimeItemStyle
        Rectangle
        BarAndTriangles
    End Enum

    Public Enum ConflictAreaDrawStyle
        FillDownwardDiagonalLines
    End Enum

    Public Enum FishEyeMagnification
        ShowDoubleNormal
    End Enum

    Public Enum ResizingType
        SplittersMove
    End Enum

    ''' <summary>One border line of a grid cell; drawn when Use is True.</summary>
    Public Class LineOption
        Public Property Color As Color = Color.LightGray
        Public Property Use As Boolean
        Public Property Width As Integer = 1
    End Class

    ''' <summary>How the grid draws the cells and header of the columns whose LayoutName is Name.</summary>
    Public Class CellLayout
        Public Property Name As String = "Default"
        Public Property Font As Font
        Public Property FontColor As Color = SystemColors.ControlText
        Public Property BackgroundColor As Color = Color.White
        Public Property BackgroundUse As Boolean
        Public Property HeaderBackgroundColor As Color = SystemColors.ControlDark
        Public Property HeaderBackgroundGradiantColor As Color = SystemColors.ControlLight
        Public Property HorzAlign As StringAlignment = StringAlignment.Near
        Public Property VertAlign As StringAlignment = StringAlignment.Center
        Public Property EndEllipsis As Boolean
        Public Property MinHeight As Integer = 14
        Public Property LineBottom As New LineOption With {.Use = True}
        Public Property LineRight As New LineOption With {.Use = True}
        Public Property LineLeft As New LineOption
        Public Property LineTop As New LineOption
        Public Property SelectedColor As Color = SystemColors.Highlight
        Public Property DeSelectedColor As Color = SystemColors.Highlight
        Public Property FontColorSelected As Color = SystemColors.HighlightText
        Public Property ImageIndex_Select As Integer = -1
        Public Property ImageIndex_UnSelect As Integer = -1
        Public Property Padding As Rectangle
        Public Property Spacing As Rectangle
    End Class

    ''' <summary>A grid column. Cell i of every node shows in column i; the Tree column indents by depth.</summary>
    Public Class GridColumn
        Public Property Title As String = ""
        Public Property Width As Integer = 80
        Public Property Hide As Boolean
        Public Property Tree As Boolean
        Public Property LayoutName As String = "Default"
        Public Property [ReadOnly] As Boolean
        Public Property [Type] As CellType
        Public Property AllowMove As Boolean
        Public Property AllowResize As Boolean
        Public Property SortEnable As Boolean
        Public Property ColumnDerivedFromDS As Boolean
        Public Property DataSourceColumn As String
        Public Property DataSourceColumnType As System.Type
    End Class

    ''' <summary>The grid's columns, cell layouts and colours (Gantt.GridProperties).</summary>
    Public Class GridProperties
        Public ReadOnly Property Columns As New List(Of GridColumn)
        Public ReadOnly Property CellLayouts As New List(Of CellLayout)
        Public Property HasHeader As Boolean = True
        Public Property BackColor As Color = Color.White
        Public Property BottomColor As Color = Color.White
        Public Property DrawPyjamas As Boolean
        Public Property PyjamasColor As Color = SystemColors.ControlLight
        Public Property PyjamasGradientColor As Color = SystemColors.ControlLightLight
        Public Property BorderStyle As BorderStyle
        Public Property AutoCreateColumnsFromDataset As Boolean
        Public Property ContextMenuStrip As ContextMenuStrip
        Public Property ImageList As ImageList
        Public Property RootNodes_DataMember As String
        Public Property RootNodes_DataSource As Object

        Private Shared ReadOnly fallback As New CellLayout

        ''' <summary>The layout named name (any case), else the first layout, else a default one.</summary>
        Friend Function LayoutFor(name As String) As CellLayout
            For Each l In CellLayouts
                If String.Equals(l.Name, name, StringComparison.OrdinalIgnoreCase) Then Return l
            Next
            Return If(CellLayouts.Count > 0, CellLayouts(0), fallback)
        End Function
    End Class

    ''' <summary>Gantt.Grid: holds the node tree.</summary>
    Public Class GanttGrid
        Public ReadOnly Property GridStructure As GridStructure
        Friend Sub New(owner As Gantt)
            GridStructure = New GridStructure(owner)
        End Sub
    End Class

    Public Class GridStructure
        Public ReadOnly Property RootNodes As GridNodes
        Friend Sub New(owner As Gantt)
            RootNodes = New GridNodes(owner, Nothing)
        End Sub
    End Class

    ''' <summary>The root nodes or the sub nodes of one node. Adding or clearing repaints the Gantt.</summary>
    Public Class GridNodes
        Inherits Collection(Of GridNode)
        Private ReadOnly owner As Gantt
        Private ReadOnly parent As GridNode

        Friend Sub New(owner As Gantt, parent As GridNode)
            Me.owner = owner
            Me.parent = parent
        End Sub

        ''' <summary>Appends a new empty node (a blank row) and returns it.</summary>
        Public Function AddNode() As GridNode
            Dim n As New GridNode(owner, parent)
            Add(n)
            Return n
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As GridNode)
            MyBase.InsertItem(index, item)
            owner?.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            owner?.Invalidate()
        End Sub
    End Class

    ''' <summary>One grid row: its cells, sub nodes, and (through GanttRow.FromGridNode) its time items.</summary>
    Public Class GridNode
        Public ReadOnly Property SubNodes As GridNodes
        Friend ReadOnly ParentNode As GridNode
        Friend Expanded As Boolean = True
        Friend Row As GanttRow
        Private ReadOnly cells As New List(Of Cell)

        Friend Sub New(owner As Gantt, parent As GridNode)
            ParentNode = parent
            SubNodes = New GridNodes(owner, Me)
        End Sub

        ''' <summary>The cell shown in column index; created empty on first use.</summary>
        Public Function GetCell(index As Integer) As Cell
            While cells.Count <= index
                cells.Add(New Cell)
            End While
            Return cells(index)
        End Function

        Friend ReadOnly Property Depth As Integer
            Get
                Dim d = 0, p = ParentNode
                While p IsNot Nothing
                    d += 1
                    p = p.ParentNode
                End While
                Return d
            End Get
        End Property
    End Class

    Public Class Cell
        Public ReadOnly Property Content As New CellContent
    End Class

    Public Class CellContent
        Public Property Value As Object
    End Class

    ''' <summary>The time part of a grid node: layers of time items, drawn in layer order.</summary>
    Public Class GanttRow
        Public ReadOnly Property Layers As New LayerList
        Public Property CollisionDetect As Boolean = True

        ''' <summary>The row of node, the same object on every call.</summary>
        Public Shared Function FromGridNode(node As GridNode) As GanttRow
            If node.Row Is Nothing Then node.Row = New GanttRow
            Return node.Row
        End Function
    End Class

    ''' <summary>A row's layers; Layers(0) exists from the start.</summary>
    Public Class LayerList
        Inherits Collection(Of Layer)
        Friend Sub New()
            Add(New Layer)
        End Sub
        Public Function AddLayer() As Layer
            Dim l As New Layer
            Add(l)
            Return l
        End Function
    End Class

    Public Class Layer
        Friend ReadOnly Items As New List(Of TimeItem)
        Public Function AddNewTimeItem() As TimeItem
            Dim t As New TimeItem
            Items.Add(t)
            Return t
        End Function
    End Class

    ''' <summary>A bar from Start to Stop, drawn by its layout, with texts beside or inside it.</summary>
    Public Class TimeItem
        Public Property Start As DateTime = DateTime.Today
        Public Property [Stop] As DateTime = DateTime.Today
        Public Property TimeItemLayout As New TimeItemLayout
        Public ReadOnly Property TimeItemTexts As New List(Of TimeItemText)
    End Class

    ''' <summary>How a time item is drawn. TopInset/BottomInset are percents of the bar's room in the row.</summary>
    Public Class TimeItemLayout
        Public Property Name As String = ""
        Public Property Color As Color = Color.SteelBlue
        Public Property GradientColor As Color = Color.White
        Public Property BrushKind As BrushKind = BrushKind.Solid
        Public Property TimeItemStyle As TimeItemStyle = TimeItemStyle.Rectangle
        Public Property FrameColor As Color = Color.Black
        Public Property TopInset As Integer
        Public Property BottomInset As Integer
        Public Property TimeItemLayouts As TimeItemLayouts
        Public Property AllowChangeRow As Boolean
        Public Property AllowMove As Boolean
        Public Property AllowResizeEast As Boolean
        Public Property AllowResizeWest As Boolean
        Public Property AllowLinkReAssignStart As Boolean
        Public Property AllowLinkReAssignTarget As Boolean
        Public Property AllowLinkSelectionStart As Boolean
        Public Property AllowLinkSelectionTarget As Boolean
        Public Property ConflictAreaColor As Color
        Public Property ConflictAreaDrawStyle As ConflictAreaDrawStyle
        Public Property ConflictAreaHatchStyle As HatchStyle
        Public Property HatchStyle As HatchStyle
        Public Property ExtraAddOnDraw As Boolean
        Public Property FixedSize As Integer = 16
        Public Property FixedSizeUse As Boolean
        Public Property ImageIndex As Integer
        Public Property SelectHandles As Color
        Public Property Shadow As Boolean
        Public Property ShadowColor As Color = Color.Gray
        Public Property SnapStartTime As TimeSpan
        Public Property SnapStopTime As TimeSpan
    End Class

    ''' <summary>The Gantt's named, shared time item layouts.</summary>
    Public Class TimeItemLayouts
        Inherits Collection(Of TimeItemLayout)

        ''' <summary>The layout whose Name equals name in any case, or Nothing.</summary>
        Public Function GetFromName(name As String) As TimeItemLayout
            For Each l In Me
                If String.Equals(l.Name, name, StringComparison.OrdinalIgnoreCase) Then Return l
            Next
            Return Nothing
        End Function
    End Class

    Public Class TimeItemText
        Public Property Text As String = ""
        Public Property TimeItemTextLayout As New TimeItemTextLayout
    End Class

    ''' <summary>OutsideText True draws the text right of the bar, else inside it.</summary>
    Public Class TimeItemTextLayout
        Public Property Font As Font
        Public Property Color As Color = Color.Black
        Public Property HorzAlign As StringAlignment = StringAlignment.Near
        Public Property VertAlign As StringAlignment = StringAlignment.Center
        Public Property OutsideText As Boolean
    End Class

    ''' <summary>
    ''' The time span shown and the date scale's options. Gantt.DateScaler and Gantt.DateScalerProperties
    ''' are this same object; changing the span repaints the Gantt.
    ''' </summary>
    Public Class DateScaler
        Private ReadOnly owner As Gantt
        Private t0 As DateTime = DateTime.Today
        Private t1 As DateTime = DateTime.Today.AddMonths(1)

        Friend Sub New(owner As Gantt)
            Me.owner = owner
        End Sub

        Public Property StartTime As DateTime
            Get
                Return t0
            End Get
            Set(value As DateTime)
                t0 = value
                owner.Invalidate()
            End Set
        End Property

        Public Property StopTime As DateTime
            Get
                Return t1
            End Get
            Set(value As DateTime)
                t1 = value
                owner.Invalidate()
            End Set
        End Property

        Public Sub TimeSpanSet(start As DateTime, [stop] As DateTime)
            t0 = start
            t1 = [stop]
            owner.Invalidate()
        End Sub

        ''' <summary>True: the lower scale shows day numbers when the days are wide enough; False: weeks.</summary>
        Public Property UseDayNumbersNotWeeks As Boolean = True
        ''' <summary>Weeks are labelled W + week number (and, with days, the upper scale shows weeks).</summary>
        Public Property ShowWeekNumbers As Boolean
        Public Property StartOfWeek As DayOfWeek = DayOfWeek.Monday
        Public Property ScaleMarkerColor As Color = Color.Black
        Public Property MarkerTextColor As Color = Color.Black
        Public Property SpanTextColor As Color = Color.SlateGray
        Public Property LowerBound As DateTime = New DateTime(1000, 1, 1)
        Public Property UpperBound As DateTime = New DateTime(8000, 1, 1)
        Public Property FishEyeColor As Color
        Public Property FishEyeenabled As Boolean
        Public Property FishEyeMagnification As FishEyeMagnification
        Public Property ResizeType As ResizingType
        Public Property ContextMenuStrip As ContextMenuStrip
    End Class

End Namespace
