<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Gant
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DefaultCellLayout1 As PlexityHide.GTP.CellLayout = New PlexityHide.GTP.CellLayout
        Dim LineOption1 As PlexityHide.GTP.LineOption = New PlexityHide.GTP.LineOption
        Dim LineOption2 As PlexityHide.GTP.LineOption = New PlexityHide.GTP.LineOption
        Dim LineOption3 As PlexityHide.GTP.LineOption = New PlexityHide.GTP.LineOption
        Dim LineOption4 As PlexityHide.GTP.LineOption = New PlexityHide.GTP.LineOption
        Dim DefaultCellLayout2 As PlexityHide.GTP.CellLayout = New PlexityHide.GTP.CellLayout
        Dim LineOption5 As PlexityHide.GTP.LineOption = New PlexityHide.GTP.LineOption
        Dim LineOption6 As PlexityHide.GTP.LineOption = New PlexityHide.GTP.LineOption
        Dim LineOption7 As PlexityHide.GTP.LineOption = New PlexityHide.GTP.LineOption
        Dim LineOption8 As PlexityHide.GTP.LineOption = New PlexityHide.GTP.LineOption
        Dim GridColumn1 As PlexityHide.GTP.GridColumn = New PlexityHide.GTP.GridColumn
        Dim GridColumn2 As PlexityHide.GTP.GridColumn = New PlexityHide.GTP.GridColumn
        Dim GridColumn3 As PlexityHide.GTP.GridColumn = New PlexityHide.GTP.GridColumn
        Dim GridColumn4 As PlexityHide.GTP.GridColumn = New PlexityHide.GTP.GridColumn
        Dim GridColumn6 As PlexityHide.GTP.GridColumn = New PlexityHide.GTP.GridColumn
        Dim GridColumn7 As PlexityHide.GTP.GridColumn = New PlexityHide.GTP.GridColumn
        Dim GridColumn8 As PlexityHide.GTP.GridColumn = New PlexityHide.GTP.GridColumn
        Dim TimeItemLayout1 As PlexityHide.GTP.TimeItemLayout = New PlexityHide.GTP.TimeItemLayout
        Dim TimeItemLayout2 As PlexityHide.GTP.TimeItemLayout = New PlexityHide.GTP.TimeItemLayout
        Dim TimeItemLayout3 As PlexityHide.GTP.TimeItemLayout = New PlexityHide.GTP.TimeItemLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Gant))
        Me.gantt1 = New PlexityHide.GTP.Gantt(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.DateTimePickerStart = New System.Windows.Forms.DateTimePicker
        Me.Start = New System.Windows.Forms.Label
        Me.Finish = New System.Windows.Forms.Label
        Me.DateTimePickerFinish = New System.Windows.Forms.DateTimePicker
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.showfinished = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.zomin = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.ZUnit = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.selectall = New System.Windows.Forms.CheckBox
        Me.TaskList = New System.Windows.Forms.CheckedListBox
        Me.Search = New System.Windows.Forms.Button
        Me.PrintPreviewDialog2 = New System.Windows.Forms.PrintPreviewDialog
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.zomin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gantt1
        '
        Me.gantt1.AutoScrollGridEnable = True
        Me.gantt1.AutoScrollTimeEnable = True
        Me.gantt1.BackColor = System.Drawing.Color.White
        Me.gantt1.CollisionDetectionSyncron = True
        Me.gantt1.ContextMenuStripTimeItemArea = Nothing
        Me.gantt1.DateScalerHeight = 50
        Me.gantt1.DateScalerProperties.ContextMenuStrip = Nothing
        Me.gantt1.DateScalerProperties.FishEyeColor = System.Drawing.Color.AliceBlue
        Me.gantt1.DateScalerProperties.FishEyeenabled = True
        Me.gantt1.DateScalerProperties.FishEyeMagnification = PlexityHide.GTP.FishEyeMagnification.ShowDoubleNormal
        Me.gantt1.DateScalerProperties.LowerBound = New Date(1000, 1, 1, 0, 0, 0, 0)
        Me.gantt1.DateScalerProperties.MarkerTextColor = System.Drawing.Color.Black
        Me.gantt1.DateScalerProperties.ResizeType = PlexityHide.GTP.ResizingType.SplittersMove
        Me.gantt1.DateScalerProperties.ScaleMarkerColor = System.Drawing.Color.Black
        Me.gantt1.DateScalerProperties.ShowWeekNumbers = False
        Me.gantt1.DateScalerProperties.SpanTextColor = System.Drawing.Color.SlateGray
        Me.gantt1.DateScalerProperties.StartOfWeek = System.DayOfWeek.Monday
        Me.gantt1.DateScalerProperties.StartTime = New Date(2006, 1, 8, 0, 0, 0, 0)
        Me.gantt1.DateScalerProperties.StopTime = New Date(2007, 9, 30, 0, 0, 0, 0)
        Me.gantt1.DateScalerProperties.UpperBound = New Date(8000, 1, 1, 0, 0, 0, 0)
        Me.gantt1.DateScalerProperties.UseDayNumbersNotWeeks = True
        Me.gantt1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gantt1.DrawPyjamas = True
        Me.gantt1.FocusedTimeItem = Nothing
        Me.gantt1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gantt1.GridProperties.AutoCreateColumnsFromDataset = False
        Me.gantt1.GridProperties.BackColor = System.Drawing.Color.White
        Me.gantt1.GridProperties.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.gantt1.GridProperties.BottomColor = System.Drawing.Color.White
        DefaultCellLayout1.BackgroundColor = System.Drawing.Color.White
        DefaultCellLayout1.BackgroundUse = False
        DefaultCellLayout1.DeSelectedColor = System.Drawing.SystemColors.Highlight
        DefaultCellLayout1.EndEllipsis = False
        DefaultCellLayout1.Font = New System.Drawing.Font("Arial", 9.0!)
        DefaultCellLayout1.FontColor = System.Drawing.SystemColors.ControlText
        DefaultCellLayout1.FontColorSelected = System.Drawing.SystemColors.HighlightText
        DefaultCellLayout1.HeaderBackgroundColor = System.Drawing.SystemColors.ControlDark
        DefaultCellLayout1.HeaderBackgroundGradiantColor = System.Drawing.SystemColors.ControlLight
        DefaultCellLayout1.HorzAlign = System.Drawing.StringAlignment.Near
        DefaultCellLayout1.ImageIndex_Select = -1
        DefaultCellLayout1.ImageIndex_UnSelect = -1
        LineOption1.Color = System.Drawing.Color.LightGray
        LineOption1.Use = True
        LineOption1.Width = 1
        DefaultCellLayout1.LineBottom = LineOption1
        LineOption2.Color = System.Drawing.Color.LightGray
        LineOption2.Use = False
        LineOption2.Width = 1
        DefaultCellLayout1.LineLeft = LineOption2
        LineOption3.Color = System.Drawing.Color.LightGray
        LineOption3.Use = True
        LineOption3.Width = 1
        DefaultCellLayout1.LineRight = LineOption3
        LineOption4.Color = System.Drawing.Color.LightGray
        LineOption4.Use = False
        LineOption4.Width = 1
        DefaultCellLayout1.LineTop = LineOption4
        DefaultCellLayout1.MinHeight = 14
        DefaultCellLayout1.Name = "Default"
        DefaultCellLayout1.Padding = New System.Drawing.Rectangle(0, 0, 0, 0)
        DefaultCellLayout1.SelectedColor = System.Drawing.SystemColors.Highlight
        DefaultCellLayout1.Spacing = New System.Drawing.Rectangle(0, 0, 0, 0)
        DefaultCellLayout1.VertAlign = System.Drawing.StringAlignment.Near
        DefaultCellLayout2.BackgroundColor = System.Drawing.Color.White
        DefaultCellLayout2.BackgroundUse = False
        DefaultCellLayout2.DeSelectedColor = System.Drawing.SystemColors.Highlight
        DefaultCellLayout2.EndEllipsis = False
        DefaultCellLayout2.Font = New System.Drawing.Font("Arial", 9.0!)
        DefaultCellLayout2.FontColor = System.Drawing.SystemColors.ControlText
        DefaultCellLayout2.FontColorSelected = System.Drawing.SystemColors.HighlightText
        DefaultCellLayout2.HeaderBackgroundColor = System.Drawing.SystemColors.ControlDark
        DefaultCellLayout2.HeaderBackgroundGradiantColor = System.Drawing.SystemColors.ControlLight
        DefaultCellLayout2.HorzAlign = System.Drawing.StringAlignment.Near
        DefaultCellLayout2.ImageIndex_Select = -1
        DefaultCellLayout2.ImageIndex_UnSelect = -1
        LineOption5.Color = System.Drawing.Color.LightGray
        LineOption5.Use = True
        LineOption5.Width = 1
        DefaultCellLayout2.LineBottom = LineOption5
        LineOption6.Color = System.Drawing.Color.LightGray
        LineOption6.Use = False
        LineOption6.Width = 1
        DefaultCellLayout2.LineLeft = LineOption6
        LineOption7.Color = System.Drawing.Color.LightGray
        LineOption7.Use = True
        LineOption7.Width = 1
        DefaultCellLayout2.LineRight = LineOption7
        LineOption8.Color = System.Drawing.Color.LightGray
        LineOption8.Use = False
        LineOption8.Width = 1
        DefaultCellLayout2.LineTop = LineOption8
        DefaultCellLayout2.MinHeight = 14
        DefaultCellLayout2.Name = "Default"
        DefaultCellLayout2.Padding = New System.Drawing.Rectangle(0, 0, 0, 0)
        DefaultCellLayout2.SelectedColor = System.Drawing.SystemColors.Highlight
        DefaultCellLayout2.Spacing = New System.Drawing.Rectangle(0, 0, 0, 0)
        DefaultCellLayout2.VertAlign = System.Drawing.StringAlignment.Near
        Me.gantt1.GridProperties.CellLayouts.Add(DefaultCellLayout1)
        Me.gantt1.GridProperties.CellLayouts.Add(DefaultCellLayout2)
        GridColumn1.AllowMove = True
        GridColumn1.AllowResize = True
        GridColumn1.ColumnDerivedFromDS = False
        GridColumn1.DataSourceColumn = Nothing
        GridColumn1.DataSourceColumnType = Nothing
        GridColumn1.Hide = False
        GridColumn1.LayoutName = "Default"
        GridColumn1.ReadOnly = True
        GridColumn1.SortEnable = False
        GridColumn1.Title = "Name"
        GridColumn1.Tree = True
        GridColumn1.Type = PlexityHide.GTP.CellType.Default
        GridColumn1.Width = 150
        GridColumn2.AllowMove = True
        GridColumn2.AllowResize = True
        GridColumn2.ColumnDerivedFromDS = False
        GridColumn2.DataSourceColumn = Nothing
        GridColumn2.DataSourceColumnType = Nothing
        GridColumn2.Hide = False
        GridColumn2.LayoutName = "Default"
        GridColumn2.ReadOnly = True
        GridColumn2.SortEnable = False
        GridColumn2.Title = "Start"
        GridColumn2.Tree = False
        GridColumn2.Type = PlexityHide.GTP.CellType.Default
        GridColumn2.Width = 75
        GridColumn3.AllowMove = True
        GridColumn3.AllowResize = True
        GridColumn3.ColumnDerivedFromDS = False
        GridColumn3.DataSourceColumn = Nothing
        GridColumn3.DataSourceColumnType = Nothing
        GridColumn3.Hide = False
        GridColumn3.LayoutName = "Default"
        GridColumn3.ReadOnly = True
        GridColumn3.SortEnable = False
        GridColumn3.Title = "Finish"
        GridColumn3.Tree = False
        GridColumn3.Type = PlexityHide.GTP.CellType.Default
        GridColumn3.Width = 75
        GridColumn4.AllowMove = True
        GridColumn4.AllowResize = True
        GridColumn4.ColumnDerivedFromDS = False
        GridColumn4.DataSourceColumn = Nothing
        GridColumn4.DataSourceColumnType = Nothing
        GridColumn4.Hide = False
        GridColumn4.LayoutName = "Default"
        GridColumn4.ReadOnly = False
        GridColumn4.SortEnable = False
        GridColumn4.Title = "Actual"
        GridColumn4.Tree = False
        GridColumn4.Type = PlexityHide.GTP.CellType.Default
        GridColumn4.Width = 50
        GridColumn6.AllowMove = True
        GridColumn6.AllowResize = True
        GridColumn6.ColumnDerivedFromDS = False
        GridColumn6.DataSourceColumn = Nothing
        GridColumn6.DataSourceColumnType = Nothing
        GridColumn6.Hide = False
        GridColumn6.LayoutName = "Default"
        GridColumn6.ReadOnly = False
        GridColumn6.SortEnable = False
        GridColumn6.Title = "Work"
        GridColumn6.Tree = False
        GridColumn6.Type = PlexityHide.GTP.CellType.Default
        GridColumn6.Width = 50
        GridColumn7.AllowMove = True
        GridColumn7.AllowResize = True
        GridColumn7.ColumnDerivedFromDS = False
        GridColumn7.DataSourceColumn = Nothing
        GridColumn7.DataSourceColumnType = Nothing
        GridColumn7.Hide = False
        GridColumn7.LayoutName = "Default"
        GridColumn7.ReadOnly = False
        GridColumn7.SortEnable = False
        GridColumn7.Title = "Remaining"
        GridColumn7.Tree = False
        GridColumn7.Type = PlexityHide.GTP.CellType.Default
        GridColumn7.Width = 50
        GridColumn8.AllowMove = True
        GridColumn8.AllowResize = True
        GridColumn8.ColumnDerivedFromDS = False
        GridColumn8.DataSourceColumn = Nothing
        GridColumn8.DataSourceColumnType = Nothing
        GridColumn8.Hide = False
        GridColumn8.LayoutName = "Default"
        GridColumn8.ReadOnly = False
        GridColumn8.SortEnable = False
        GridColumn8.Title = "% Work Complete"
        GridColumn8.Tree = False
        GridColumn8.Type = PlexityHide.GTP.CellType.Default
        GridColumn8.Width = 50
        Me.gantt1.GridProperties.Columns.Add(GridColumn1)
        Me.gantt1.GridProperties.Columns.Add(GridColumn2)
        Me.gantt1.GridProperties.Columns.Add(GridColumn3)
        Me.gantt1.GridProperties.Columns.Add(GridColumn4)
        Me.gantt1.GridProperties.Columns.Add(GridColumn6)
        Me.gantt1.GridProperties.Columns.Add(GridColumn7)
        Me.gantt1.GridProperties.Columns.Add(GridColumn8)
        Me.gantt1.GridProperties.ContextMenuStrip = Nothing
        Me.gantt1.GridProperties.DrawPyjamas = False
        Me.gantt1.GridProperties.HasHeader = True
        Me.gantt1.GridProperties.ImageList = Nothing
        Me.gantt1.GridProperties.PyjamasColor = System.Drawing.SystemColors.ControlLight
        Me.gantt1.GridProperties.PyjamasGradientColor = System.Drawing.SystemColors.ControlLightLight
        Me.gantt1.GridProperties.RootNodes_DataMember = Nothing
        Me.gantt1.GridProperties.RootNodes_DataSource = Nothing
        Me.gantt1.GridWidth = 300
        Me.gantt1.ImageList = Nothing
        Me.gantt1.Location = New System.Drawing.Point(0, 0)
        Me.gantt1.Name = "gantt1"
        Me.gantt1.PyjamasColor = System.Drawing.SystemColors.ControlLightLight
        Me.gantt1.PyjamasGradientColor = System.Drawing.SystemColors.ControlLight
        Me.gantt1.ScheduleMode = False
        Me.gantt1.Size = New System.Drawing.Size(1028, 420)
        Me.gantt1.TabIndex = 1
        Me.gantt1.Text = "gantt1"
        TimeItemLayout1.AllowChangeRow = True
        TimeItemLayout1.AllowLinkReAssignStart = True
        TimeItemLayout1.AllowLinkReAssignTarget = True
        TimeItemLayout1.AllowLinkSelectionStart = True
        TimeItemLayout1.AllowLinkSelectionTarget = True
        TimeItemLayout1.AllowMove = True
        TimeItemLayout1.AllowResizeEast = True
        TimeItemLayout1.AllowResizeWest = True
        TimeItemLayout1.BottomInset = 0
        TimeItemLayout1.BrushKind = PlexityHide.GTP.BrushKind.Horizontal
        TimeItemLayout1.Color = System.Drawing.Color.DarkViolet
        TimeItemLayout1.ConflictAreaColor = System.Drawing.Color.Red
        TimeItemLayout1.ConflictAreaDrawStyle = PlexityHide.GTP.ConflictAreaDrawStyle.FillDownwardDiagonalLines
        TimeItemLayout1.ConflictAreaHatchStyle = System.Drawing.Drawing2D.HatchStyle.LightDownwardDiagonal
        TimeItemLayout1.ExtraAddOnDraw = False
        TimeItemLayout1.FixedSize = 16
        TimeItemLayout1.FixedSizeUse = False
        TimeItemLayout1.FrameColor = System.Drawing.Color.Black
        TimeItemLayout1.GradientColor = System.Drawing.Color.White
        TimeItemLayout1.HatchStyle = System.Drawing.Drawing2D.HatchStyle.Horizontal
        TimeItemLayout1.ImageIndex = 0
        TimeItemLayout1.Name = "Project"
        TimeItemLayout1.SelectHandles = System.Drawing.Color.Empty
        TimeItemLayout1.Shadow = False
        TimeItemLayout1.ShadowColor = System.Drawing.Color.Gray
        TimeItemLayout1.SnapStartTime = System.TimeSpan.Parse("00:00:00")
        TimeItemLayout1.SnapStopTime = System.TimeSpan.Parse("00:00:00")
        TimeItemLayout2.AllowChangeRow = False
        TimeItemLayout2.AllowLinkReAssignStart = False
        TimeItemLayout2.AllowLinkReAssignTarget = False
        TimeItemLayout2.AllowLinkSelectionStart = False
        TimeItemLayout2.AllowLinkSelectionTarget = False
        TimeItemLayout2.AllowMove = False
        TimeItemLayout2.AllowResizeEast = False
        TimeItemLayout2.AllowResizeWest = False
        TimeItemLayout2.BottomInset = 0
        TimeItemLayout2.BrushKind = PlexityHide.GTP.BrushKind.Solid
        TimeItemLayout2.Color = System.Drawing.Color.Navy
        TimeItemLayout2.ConflictAreaColor = System.Drawing.Color.Red
        TimeItemLayout2.ConflictAreaDrawStyle = PlexityHide.GTP.ConflictAreaDrawStyle.FillDownwardDiagonalLines
        TimeItemLayout2.ConflictAreaHatchStyle = System.Drawing.Drawing2D.HatchStyle.LightDownwardDiagonal
        TimeItemLayout2.ExtraAddOnDraw = False
        TimeItemLayout2.FixedSize = 16
        TimeItemLayout2.FixedSizeUse = False
        TimeItemLayout2.FrameColor = System.Drawing.Color.Black
        TimeItemLayout2.GradientColor = System.Drawing.Color.CornflowerBlue
        TimeItemLayout2.HatchStyle = System.Drawing.Drawing2D.HatchStyle.Horizontal
        TimeItemLayout2.ImageIndex = 0
        TimeItemLayout2.Name = "Task"
        TimeItemLayout2.SelectHandles = System.Drawing.Color.Empty
        TimeItemLayout2.Shadow = False
        TimeItemLayout2.ShadowColor = System.Drawing.Color.Gray
        TimeItemLayout2.SnapStartTime = System.TimeSpan.Parse("00:00:00")
        TimeItemLayout2.SnapStopTime = System.TimeSpan.Parse("00:00:00")
        TimeItemLayout3.AllowChangeRow = True
        TimeItemLayout3.AllowLinkReAssignStart = True
        TimeItemLayout3.AllowLinkReAssignTarget = True
        TimeItemLayout3.AllowLinkSelectionStart = True
        TimeItemLayout3.AllowLinkSelectionTarget = True
        TimeItemLayout3.AllowMove = True
        TimeItemLayout3.AllowResizeEast = True
        TimeItemLayout3.AllowResizeWest = True
        TimeItemLayout3.BottomInset = 35
        TimeItemLayout3.BrushKind = PlexityHide.GTP.BrushKind.Horizontal
        TimeItemLayout3.Color = System.Drawing.Color.Black
        TimeItemLayout3.ConflictAreaColor = System.Drawing.Color.Transparent
        TimeItemLayout3.ConflictAreaDrawStyle = PlexityHide.GTP.ConflictAreaDrawStyle.FillDownwardDiagonalLines
        TimeItemLayout3.ConflictAreaHatchStyle = System.Drawing.Drawing2D.HatchStyle.LightDownwardDiagonal
        TimeItemLayout3.ExtraAddOnDraw = False
        TimeItemLayout3.FixedSize = 16
        TimeItemLayout3.FixedSizeUse = False
        TimeItemLayout3.FrameColor = System.Drawing.Color.Black
        TimeItemLayout3.GradientColor = System.Drawing.Color.White
        TimeItemLayout3.HatchStyle = System.Drawing.Drawing2D.HatchStyle.Horizontal
        TimeItemLayout3.ImageIndex = 0
        TimeItemLayout3.Name = "Percent"
        TimeItemLayout3.SelectHandles = System.Drawing.Color.Empty
        TimeItemLayout3.Shadow = False
        TimeItemLayout3.ShadowColor = System.Drawing.Color.Gray
        TimeItemLayout3.SnapStartTime = System.TimeSpan.Parse("00:00:00")
        TimeItemLayout3.SnapStopTime = System.TimeSpan.Parse("00:00:00")
        TimeItemLayout3.TimeItemLayouts = Me.gantt1.TimeItemLayouts
        TimeItemLayout3.TimeItemStyle = PlexityHide.GTP.TimeItemStyle.Rectangle
        TimeItemLayout3.TopInset = 35
        TimeItemLayout2.TimeItemLayouts = Me.gantt1.TimeItemLayouts
        TimeItemLayout2.TimeItemStyle = PlexityHide.GTP.TimeItemStyle.Rectangle
        TimeItemLayout2.TopInset = 0
        TimeItemLayout1.TimeItemLayouts = Me.gantt1.TimeItemLayouts
        TimeItemLayout1.TimeItemStyle = PlexityHide.GTP.TimeItemStyle.BarAndTriangles
        TimeItemLayout1.TopInset = 0
        Me.gantt1.TimeItemLayouts.Add(TimeItemLayout1)
        Me.gantt1.TimeItemLayouts.Add(TimeItemLayout2)
        Me.gantt1.TimeItemLayouts.Add(TimeItemLayout3)
        Me.gantt1.TimeMoveMarkerDate = True
        Me.gantt1.TimeMoveMarkerRow = True
        Me.gantt1.TodayLine = True
        Me.gantt1.TodayLineColor = System.Drawing.Color.Black
        Me.gantt1.TurnOffAllCollisionDetect = False
        Me.gantt1.VerticalDayStripes = True
        Me.gantt1.VerticalDayStripes_Days() = New Boolean() {True, False, False, False, False, False, True}
        Me.gantt1.VerticalDayStripesColor = System.Drawing.Color.LightGray
        Me.gantt1.VerticalLines = True
        Me.gantt1.VerticalLinesColor = System.Drawing.Color.Black
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(-250, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Projects"
        '
        'DateTimePickerStart
        '
        Me.DateTimePickerStart.CalendarForeColor = System.Drawing.Color.Maroon
        Me.DateTimePickerStart.Location = New System.Drawing.Point(57, 16)
        Me.DateTimePickerStart.Name = "DateTimePickerStart"
        Me.DateTimePickerStart.Size = New System.Drawing.Size(129, 20)
        Me.DateTimePickerStart.TabIndex = 29
        '
        'Start
        '
        Me.Start.AutoSize = True
        Me.Start.Location = New System.Drawing.Point(6, 17)
        Me.Start.Name = "Start"
        Me.Start.Size = New System.Drawing.Size(29, 13)
        Me.Start.TabIndex = 30
        Me.Start.Text = "Start"
        '
        'Finish
        '
        Me.Finish.AutoSize = True
        Me.Finish.Location = New System.Drawing.Point(532, 6)
        Me.Finish.Name = "Finish"
        Me.Finish.Size = New System.Drawing.Size(34, 13)
        Me.Finish.TabIndex = 32
        Me.Finish.Text = "Finish"
        '
        'DateTimePickerFinish
        '
        Me.DateTimePickerFinish.CalendarForeColor = System.Drawing.Color.Maroon
        Me.DateTimePickerFinish.Location = New System.Drawing.Point(57, 40)
        Me.DateTimePickerFinish.Name = "DateTimePickerFinish"
        Me.DateTimePickerFinish.Size = New System.Drawing.Size(129, 20)
        Me.DateTimePickerFinish.TabIndex = 31
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.gantt1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1028, 533)
        Me.SplitContainer1.SplitterDistance = 109
        Me.SplitContainer1.TabIndex = 33
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.PictureBox3)
        Me.GroupBox3.Controls.Add(Me.showfinished)
        Me.GroupBox3.Controls.Add(Me.CheckBox3)
        Me.GroupBox3.Controls.Add(Me.PictureBox1)
        Me.GroupBox3.Controls.Add(Me.zomin)
        Me.GroupBox3.Controls.Add(Me.PictureBox2)
        Me.GroupBox3.Controls.Add(Me.CheckBox2)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.CheckBox1)
        Me.GroupBox3.Controls.Add(Me.ZUnit)
        Me.GroupBox3.Location = New System.Drawing.Point(592, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(389, 100)
        Me.GroupBox3.TabIndex = 54
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Controls"
        '
        'PictureBox3
        '
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Image = Global.TimeSheetForProject.My.Resources.Resources.FitToScreen
        Me.PictureBox3.Location = New System.Drawing.Point(91, 76)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(22, 20)
        Me.PictureBox3.TabIndex = 51
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Tag = "Fit to screen"
        '
        'showfinished
        '
        Me.showfinished.AutoSize = True
        Me.showfinished.Checked = True
        Me.showfinished.CheckState = System.Windows.Forms.CheckState.Checked
        Me.showfinished.Location = New System.Drawing.Point(136, 37)
        Me.showfinished.Name = "showfinished"
        Me.showfinished.Size = New System.Drawing.Size(115, 17)
        Me.showfinished.TabIndex = 50
        Me.showfinished.Text = "Show finished task"
        Me.showfinished.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Location = New System.Drawing.Point(136, 19)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(102, 17)
        Me.CheckBox3.TabIndex = 49
        Me.CheckBox3.Text = "Show Left Pane"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = Global.TimeSheetForProject.My.Resources.Resources.zoomplus
        Me.PictureBox1.Location = New System.Drawing.Point(36, 76)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(22, 20)
        Me.PictureBox1.TabIndex = 48
        Me.PictureBox1.TabStop = False
        '
        'zomin
        '
        Me.zomin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.zomin.Image = Global.TimeSheetForProject.My.Resources.Resources.zoomminus
        Me.zomin.Location = New System.Drawing.Point(63, 76)
        Me.zomin.Name = "zomin"
        Me.zomin.Size = New System.Drawing.Size(22, 20)
        Me.zomin.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.zomin.TabIndex = 47
        Me.zomin.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = Global.TimeSheetForProject.My.Resources.Resources.print1
        Me.PictureBox2.Location = New System.Drawing.Point(9, 77)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(22, 19)
        Me.PictureBox2.TabIndex = 44
        Me.PictureBox2.TabStop = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(4, 18)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(125, 17)
        Me.CheckBox2.TabIndex = 46
        Me.CheckBox2.Text = "Show week numbers"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(118, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 13)
        Me.Label3.TabIndex = 37
        Me.Label3.Text = "Zoom unit"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(4, 35)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(112, 17)
        Me.CheckBox1.TabIndex = 45
        Me.CheckBox1.Text = "Use Day Numbers"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'ZUnit
        '
        Me.ZUnit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ZUnit.FormattingEnabled = True
        Me.ZUnit.Items.AddRange(New Object() {"1", "2", "5", "10", "20"})
        Me.ZUnit.Location = New System.Drawing.Point(178, 75)
        Me.ZUnit.Name = "ZUnit"
        Me.ZUnit.Size = New System.Drawing.Size(53, 21)
        Me.ZUnit.TabIndex = 44
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Start)
        Me.GroupBox2.Controls.Add(Me.DateTimePickerStart)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.DateTimePickerFinish)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(386, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 98)
        Me.GroupBox2.TabIndex = 53
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Change Period"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(9, 66)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 51
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 46
        Me.Label4.Text = "Finish"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.selectall)
        Me.GroupBox1.Controls.Add(Me.TaskList)
        Me.GroupBox1.Controls.Add(Me.Search)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(368, 100)
        Me.GroupBox1.TabIndex = 52
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filter Tasks"
        '
        'selectall
        '
        Me.selectall.AutoSize = True
        Me.selectall.Checked = True
        Me.selectall.CheckState = System.Windows.Forms.CheckState.Checked
        Me.selectall.Location = New System.Drawing.Point(87, 74)
        Me.selectall.Name = "selectall"
        Me.selectall.Size = New System.Drawing.Size(70, 17)
        Me.selectall.TabIndex = 51
        Me.selectall.Text = "Select All"
        Me.selectall.UseVisualStyleBackColor = True
        '
        'TaskList
        '
        Me.TaskList.FormattingEnabled = True
        Me.TaskList.Location = New System.Drawing.Point(6, 19)
        Me.TaskList.Name = "TaskList"
        Me.TaskList.Size = New System.Drawing.Size(355, 49)
        Me.TaskList.TabIndex = 49
        '
        'Search
        '
        Me.Search.Location = New System.Drawing.Point(6, 71)
        Me.Search.Name = "Search"
        Me.Search.Size = New System.Drawing.Size(75, 23)
        Me.Search.TabIndex = 50
        Me.Search.Text = "OK"
        Me.Search.UseVisualStyleBackColor = True
        '
        'PrintPreviewDialog2
        '
        Me.PrintPreviewDialog2.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog2.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog2.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog2.Enabled = True
        Me.PrintPreviewDialog2.Icon = CType(resources.GetObject("PrintPreviewDialog2.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog2.Name = "PrintPreviewDialog2"
        Me.PrintPreviewDialog2.Visible = False
        '
        'Gant
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 533)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Finish)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Gant"
        Me.Text = "Gant"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.zomin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents Start As System.Windows.Forms.Label
    Friend WithEvents Finish As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerFinish As System.Windows.Forms.DateTimePicker
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents PrintPreviewDialog2 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TaskList As System.Windows.Forms.CheckedListBox
    Friend WithEvents Search As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents zomin As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ZUnit As System.Windows.Forms.ComboBox
    Private WithEvents gantt1 As PlexityHide.GTP.Gantt
    Friend WithEvents showfinished As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents selectall As System.Windows.Forms.CheckBox
End Class
