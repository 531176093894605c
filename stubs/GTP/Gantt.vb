' Stand-in for the PlexityHide GTP Gantt component (PlexityHide.GTP.Gantt), which no registry serves.
' Written from its callers in TimeSheetForProject (Gant.vb and Gant.Designer.vb): only the members
' they use. The control draws, left, a grid GridWidth wide (column titles, then one row per visible
' node, the Tree column indented by depth, +/- boxes to collapse) and, right, the time area from
' DateScaler.StartTime to StopTime: a two-band date scale, day stripes, the today line and each row's
' time items. PrintPage draws the same picture into a print page. The runtime key is not checked.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Globalization

Namespace PlexityHide.GTP

    ''' <summary>
    ''' Draws a tree of grid nodes as rows beside a time chart, on screen and on print pages,
    ''' through one drawing routine. OnPaint and PrintPage each flatten the expanded nodes into a
    ''' row list with VisibleNodes and pick the slice of rows that fits below the header. On screen
    ''' that slice starts at the scroll bar's value; in print it starts at the position kept in
    ''' printFirst and printCount. Either way the slice goes to DrawChart, which paints the time
    ''' area first and then the grid over its left part. Row height comes from the "Default" cell
    ''' layout and is shared by painting, printing and mouse hit tests, so a click lands on row (Y -
    ''' DateScalerHeight) \ row height plus the scroll value. Printing keeps state between calls:
    ''' PrintInit resets it, each PrintPage with newSet moves past the rows the previous set
    ''' printed, and PrintEnd resets it again.
    ''' </summary>
    Public Class Gantt
        Inherits Control

        Private Enum Unit
            Day
            Week
            Month
            Year
        End Enum

        Private ReadOnly vScroll As New VScrollBar With {.Dock = DockStyle.Right, .Visible = False, .Minimum = 0}
        Private gridW As Integer = 300
        Private headerH As Integer = 50
        Private dragSplit As Boolean
        Private printFirst, printCount As Integer
        Private Shared ReadOnly defaultLayout As New TimeItemLayout

        Private Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            DateScaler = New DateScaler(Me)
            Grid = New GanttGrid(Me)
            Controls.Add(vScroll)
            AddHandler vScroll.ValueChanged, Sub() Invalidate()
        End Sub

        ''' <summary>As the designer creates it: the Gantt adds itself to the form's components.</summary>
        Public Sub New(container As IContainer)
            Me.New()
            container?.Add(Me)
        End Sub

        Public ReadOnly Property Grid As GanttGrid
        Public ReadOnly Property GridProperties As New GridProperties
        Public ReadOnly Property TimeItemLayouts As New TimeItemLayouts
        ''' <summary>The live span and scale options.</summary>
        Public ReadOnly Property DateScaler As DateScaler
        ''' <summary>The same object as DateScaler.</summary>
        Public ReadOnly Property DateScalerProperties As DateScaler
            Get
                Return DateScaler
            End Get
        End Property

        ''' <summary>Width of the grid in pixels; 0 or 1 hides it.</summary>
        Public Property GridWidth As Integer
            Get
                Return gridW
            End Get
            Set(value As Integer)
                gridW = Math.Max(0, value)
                Invalidate()
            End Set
        End Property

        ''' <summary>Height of the date scale and of the grid's column header.</summary>
        Public Property DateScalerHeight As Integer
            Get
                Return headerH
            End Get
            Set(value As Integer)
                headerH = Math.Max(10, value)
                Invalidate()
            End Set
        End Property

        Public Property TodayLine As Boolean = True
        Public Property TodayLineColor As Color = Color.Black
        Public Property VerticalDayStripes As Boolean
        ''' <summary>Index 0 is Sunday, as DayOfWeek.</summary>
        Public Property VerticalDayStripes_Days As Boolean() = {True, False, False, False, False, False, True}
        Public Property VerticalDayStripesColor As Color = Color.LightGray
        Public Property VerticalLines As Boolean
        Public Property VerticalLinesColor As Color = Color.Black
        Public Property DrawPyjamas As Boolean
        Public Property PyjamasColor As Color = SystemColors.ControlLightLight
        Public Property PyjamasGradientColor As Color = SystemColors.ControlLight
        Public Property AutoScrollGridEnable As Boolean
        Public Property AutoScrollTimeEnable As Boolean
        Public Property CollisionDetectionSyncron As Boolean
        Public Property TurnOffAllCollisionDetect As Boolean
        Public Property ContextMenuStripTimeItemArea As ContextMenuStrip
        Public Property FocusedTimeItem As TimeItem
        Public Property ImageList As ImageList
        Public Property ScheduleMode As Boolean
        Public Property TimeMoveMarkerDate As Boolean
        Public Property TimeMoveMarkerRow As Boolean

        ''' <summary>The component's own licence key; the stand-in checks nothing.</summary>
        Public Sub RegisterRuntimeKey(key As String, id As String)
        End Sub

#Region "Printing"
        ''' <summary>Starts a print job: the next PrintPage starts at the first row.</summary>
        Public Sub PrintInit(document As PrintDocument)
            printFirst = 0
            printCount = 0
        End Sub

        ''' <summary>
        ''' Draws one page. A chart wider than a page prints as a set of pages that show the same rows
        ''' (e.g. grid with the current span, then the time area of the next span).
        ''' gridWidth: width of the grid on this page, 0 or 1 for none; the time area takes the rest.
        ''' minTimeWidth: width kept for the time area; a grid that leaves less is narrowed.
        ''' lastOfSet: this page ends its set. When False, hasMorePages is True (the set goes on);
        ''' when True, hasMorePages is True only if rows remain that no page has printed.
        ''' newSet: this page begins a set and starts at the row after those the previous set printed;
        ''' when False it prints the same rows as the previous page.
        ''' </summary>
        Public Sub PrintPage(graphics As Graphics, bounds As Rectangle, gridWidth As Integer, minTimeWidth As Integer,
                             lastOfSet As Boolean, ByRef hasMorePages As Boolean, newSet As Boolean)
            Dim rows = VisibleNodes()
            If newSet Then
                printFirst += printCount
                printCount = 0
            End If
            Dim gw = If(gridWidth <= 1, 0, Math.Max(0, Math.Min(gridWidth, bounds.Width - Math.Max(0, minTimeWidth))))
            Dim fit = Math.Max(1, (bounds.Height - headerH) \ RowHeight())
            Dim count = Math.Max(0, Math.Min(fit, rows.Count - printFirst))
            If Type.GetType("Mono.Runtime") Is Nothing Then
                DrawChart(graphics, bounds, gw, rows, printFirst, count)
            Else
                ' Mono's printer output misplaces text drawn on the page (positions x 100/72, clipped
                ' away), so the page is drawn on a picture, 2 pixels per 1/100 inch, then printed.
                Using bmp As New Bitmap(Math.Max(1, bounds.Width * 2), Math.Max(1, bounds.Height * 2))
                    bmp.SetResolution(100, 100)
                    Using g = Graphics.FromImage(bmp)
                        g.ScaleTransform(2, 2)
                        DrawChart(g, New Rectangle(0, 0, bounds.Width, bounds.Height), gw, rows, printFirst, count)
                    End Using
                    graphics.DrawImage(bmp, bounds)
                End Using
            End If
            graphics.DrawRectangle(Pens.Gray, bounds)
            printCount = Math.Max(printCount, count)
            hasMorePages = Not lastOfSet OrElse printFirst + count < rows.Count
        End Sub

        Public Sub PrintEnd()
            printFirst = 0
            printCount = 0
        End Sub
#End Region

#Region "Screen"
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim rows = VisibleNodes()
            Dim area = ClientRectangle
            Dim rh = RowHeight()
            Dim page = Math.Max(1, (area.Height - headerH) \ rh)
            Dim needBar = rows.Count > page
            If vScroll.Visible <> needBar Then vScroll.Visible = needBar
            If needBar Then
                If vScroll.Maximum <> rows.Count - 1 Then vScroll.Maximum = rows.Count - 1
                If vScroll.LargeChange <> page Then vScroll.LargeChange = page
                If vScroll.Value > rows.Count - page Then vScroll.Value = Math.Max(0, rows.Count - page)
                area.Width -= vScroll.Width
            End If
            Dim first = If(needBar, vScroll.Value, 0)
            Dim count = Math.Min(rows.Count - first, (area.Height - headerH + rh - 1) \ rh)
            DrawChart(e.Graphics, area, ShownGridWidth(area.Width), rows, first, count)
        End Sub

        Private Function ShownGridWidth(total As Integer) As Integer
            Return If(gridW <= 1, 0, Math.Min(gridW, total))
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Dim gw = ShownGridWidth(ClientSize.Width)
            If gw > 0 AndAlso Math.Abs(e.X - gw) <= 3 Then
                dragSplit = True
                Return
            End If
            If e.X >= gw OrElse e.Y < headerH Then Return
            ' A click on a node's +/- box in the tree column collapses or expands it.
            Dim rows = VisibleNodes()
            Dim idx = If(vScroll.Visible, vScroll.Value, 0) + (e.Y - headerH) \ RowHeight()
            If idx >= rows.Count OrElse rows(idx).SubNodes.Count = 0 Then Return
            Dim x = 0
            For Each c In GridProperties.Columns
                If c.Hide Then Continue For
                If c.Tree Then
                    Dim bx = x + rows(idx).Depth * 16
                    If e.X >= bx AndAlso e.X < bx + 16 Then
                        rows(idx).Expanded = Not rows(idx).Expanded
                        Invalidate()
                    End If
                    Exit For
                End If
                x += c.Width
            Next
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If dragSplit Then
                GridWidth = Math.Max(2, Math.Min(e.X, ClientSize.Width - 20))
            Else
                Dim gw = ShownGridWidth(ClientSize.Width)
                Cursor = If(gw > 0 AndAlso Math.Abs(e.X - gw) <= 3, Cursors.VSplit, Cursors.Default)
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            dragSplit = False
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If Not vScroll.Visible Then Return
            Dim v = vScroll.Value - Math.Sign(e.Delta) * 3
            vScroll.Value = Math.Max(0, Math.Min(v, vScroll.Maximum - vScroll.LargeChange + 1))
        End Sub
#End Region

#Region "Drawing"
        ''' <summary>Nodes shown as rows, in order: each node, then its sub nodes unless collapsed.</summary>
        Private Function VisibleNodes() As List(Of GridNode)
            Dim list As New List(Of GridNode)
            AddVisible(Grid.GridStructure.RootNodes, list)
            Return list
        End Function

        Private Shared Sub AddVisible(nodes As GridNodes, list As List(Of GridNode))
            For Each n In nodes
                list.Add(n)
                If n.Expanded Then AddVisible(n.SubNodes, list)
            Next
        End Sub

        Private Function CellFont(lay As CellLayout) As Font
            Return If(lay.Font, Font)
        End Function

        Private Function RowHeight() As Integer
            Dim lay = GridProperties.LayoutFor("Default")
            Return Math.Max(lay.MinHeight, CellFont(lay).Height + 5)
        End Function

        ''' <summary>Draws grid and time area into b; rows first .. first+count-1 of rows.</summary>
        Private Sub DrawChart(g As Graphics, b As Rectangle, gw As Integer, rows As List(Of GridNode), first As Integer, count As Integer)
            Using bg As New SolidBrush(BackColor)
                g.FillRectangle(bg, b)
            End Using
            DrawTime(g, New Rectangle(b.X + gw, b.Y, b.Width - gw, b.Height), rows, first, count)
            If gw > 0 Then
                DrawGrid(g, New Rectangle(b.X, b.Y, gw, b.Height), rows, first, count)
                Using p As New Pen(SystemColors.ControlDark, 2)
                    g.DrawLine(p, b.X + gw, b.Y, b.X + gw, b.Bottom)
                End Using
            End If
        End Sub

        Private Sub DrawGrid(g As Graphics, r As Rectangle, rows As List(Of GridNode), first As Integer, count As Integer)
            Dim state = g.Save()
            g.IntersectClip(r)
            Dim gp = GridProperties, rh = RowHeight()
            Using bg As New SolidBrush(gp.BackColor)
                g.FillRectangle(bg, r)
            End Using
            Using sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center},
                  hf As New Font(Font, FontStyle.Bold)
                Dim x = r.X
                For Each c In gp.Columns
                    If c.Hide OrElse Not gp.HasHeader Then Continue For
                    Dim lay = gp.LayoutFor(c.LayoutName)
                    Dim cr As New Rectangle(x, r.Y, c.Width, headerH)
                    Using br As New LinearGradientBrush(New Rectangle(cr.X, cr.Y - 1, cr.Width + 1, cr.Height + 2), lay.HeaderBackgroundGradiantColor, lay.HeaderBackgroundColor, LinearGradientMode.Vertical)
                        g.FillRectangle(br, cr)
                    End Using
                    g.DrawRectangle(SystemPens.ControlDark, cr.X, cr.Y, cr.Width - 1, cr.Height - 1)
                    g.DrawString(c.Title, hf, SystemBrushes.ControlText, RectangleF.FromLTRB(cr.X + 2, cr.Y + 2, cr.Right - 2, cr.Bottom - 2), sf)
                    x += c.Width
                Next
            End Using
            For i = 0 To count - 1
                Dim node = rows(first + i)
                Dim y = r.Y + headerH + i * rh
                If gp.DrawPyjamas AndAlso (first + i) Mod 2 = 1 Then
                    Using br As New LinearGradientBrush(New Rectangle(r.X, y - 1, r.Width, rh + 2), gp.PyjamasColor, gp.PyjamasGradientColor, LinearGradientMode.Vertical)
                        g.FillRectangle(br, r.X, y, r.Width, rh)
                    End Using
                End If
                Dim x = r.X
                For ci = 0 To gp.Columns.Count - 1
                    Dim c = gp.Columns(ci)
                    If c.Hide Then Continue For
                    Dim lay = gp.LayoutFor(c.LayoutName)
                    Dim cr As New Rectangle(x, y, c.Width, rh)
                    If lay.BackgroundUse Then
                        Using br As New SolidBrush(lay.BackgroundColor)
                            g.FillRectangle(br, cr)
                        End Using
                    End If
                    Dim tx = cr.X + 2
                    If c.Tree Then
                        tx += node.Depth * 16
                        If node.SubNodes.Count > 0 Then
                            Dim box As New Rectangle(tx + 2, y + rh \ 2 - 4, 8, 8)
                            g.FillRectangle(Brushes.White, box)
                            g.DrawRectangle(Pens.Gray, box)
                            g.DrawLine(Pens.Black, box.X + 2, box.Y + 4, box.Right - 2, box.Y + 4)
                            If Not node.Expanded Then g.DrawLine(Pens.Black, box.X + 4, box.Y + 2, box.X + 4, box.Bottom - 2)
                        End If
                        tx += 14
                    End If
                    Dim text = Convert.ToString(node.GetCell(ci).Content.Value, CultureInfo.CurrentCulture)
                    If text <> "" Then
                        Using sf As New StringFormat With {.Alignment = lay.HorzAlign, .LineAlignment = lay.VertAlign, .FormatFlags = StringFormatFlags.NoWrap,
                                                           .Trimming = If(lay.EndEllipsis, StringTrimming.EllipsisCharacter, StringTrimming.Character)},
                              br As New SolidBrush(lay.FontColor)
                            g.DrawString(text, CellFont(lay), br, RectangleF.FromLTRB(tx, y + 2, cr.Right - 2, cr.Bottom - 1), sf)
                        End Using
                    End If
                    DrawLine(g, lay.LineBottom, cr.X, cr.Bottom - 1, cr.Right, cr.Bottom - 1)
                    DrawLine(g, lay.LineRight, cr.Right - 1, cr.Y, cr.Right - 1, cr.Bottom)
                    DrawLine(g, lay.LineLeft, cr.X, cr.Y, cr.X, cr.Bottom)
                    DrawLine(g, lay.LineTop, cr.X, cr.Y, cr.Right, cr.Y)
                    x += c.Width
                Next
            Next
            g.Restore(state)
        End Sub

        Private Shared Sub DrawLine(g As Graphics, lo As LineOption, x1 As Integer, y1 As Integer, x2 As Integer, y2 As Integer)
            If lo Is Nothing OrElse Not lo.Use Then Return
            Using p As New Pen(lo.Color, Math.Max(1, lo.Width))
                g.DrawLine(p, x1, y1, x2, y2)
            End Using
        End Sub

        Private Sub DrawTime(g As Graphics, r As Rectangle, rows As List(Of GridNode), first As Integer, count As Integer)
            If r.Width <= 0 Then Return
            Dim state = g.Save()
            g.IntersectClip(r)
            Dim t0 = DateScaler.StartTime, t1 = DateScaler.StopTime
            Dim span = (t1 - t0).TotalDays
            Dim rh = RowHeight()
            Dim bodyTop = r.Y + headerH
            Dim xOf = Function(t As DateTime) CSng(r.X + (t - t0).TotalDays / span * r.Width)
            Using hb As New LinearGradientBrush(New Rectangle(r.X, r.Y - 1, r.Width, headerH + 2), SystemColors.ControlLightLight, SystemColors.Control, LinearGradientMode.Vertical)
                g.FillRectangle(hb, r.X, r.Y, r.Width, headerH)
            End Using
            If DrawPyjamas Then
                For i = 0 To count - 1
                    If (first + i) Mod 2 = 0 Then Continue For
                    Using br As New LinearGradientBrush(New Rectangle(r.X, bodyTop + i * rh - 1, r.Width, rh + 2), PyjamasColor, PyjamasGradientColor, LinearGradientMode.Vertical)
                        g.FillRectangle(br, r.X, bodyTop + i * rh, r.Width, rh)
                    End Using
                Next
            End If
            If span > 0 Then
                Dim pxDay = r.Width / span
                If VerticalDayStripes AndAlso pxDay >= 2 AndAlso VerticalDayStripes_Days IsNot Nothing Then
                    Using br As New SolidBrush(Color.FromArgb(110, VerticalDayStripesColor))
                        Dim d = t0.Date
                        While d < t1
                            Dim dw = CInt(d.DayOfWeek)
                            If dw < VerticalDayStripes_Days.Length AndAlso VerticalDayStripes_Days(dw) Then
                                Dim x1 = xOf(d)
                                g.FillRectangle(br, x1, bodyTop, xOf(d.AddDays(1)) - x1, r.Bottom - bodyTop)
                            End If
                            d = d.AddDays(1)
                        End While
                    End Using
                End If
                DrawScale(g, r, pxDay, xOf)
                For i = 0 To count - 1
                    Dim row = rows(first + i).Row
                    If row Is Nothing Then Continue For
                    Dim rr As New Rectangle(r.X, bodyTop + i * rh, r.Width, rh)
                    For Each l In row.Layers
                        For Each it In l.Items
                            DrawItem(g, r, rr, it, xOf)
                        Next
                    Next
                    For Each l In row.Layers
                        For Each it In l.Items
                            DrawTexts(g, r, rr, it, xOf)
                        Next
                    Next
                Next
                Dim now = DateTime.Now
                If TodayLine AndAlso now >= t0 AndAlso now <= t1 Then
                    Using p As New Pen(TodayLineColor, 2) With {.DashStyle = DashStyle.Dash}
                        g.DrawLine(p, xOf(now), bodyTop, xOf(now), r.Bottom)
                    End Using
                End If
            End If
            g.DrawLine(SystemPens.ControlDark, r.X, bodyTop - 1, r.Right, bodyTop - 1)
            g.Restore(state)
        End Sub

        ''' <summary>
        ''' The date scale: lower band days (day numbers), else weeks, else months, else years, the first
        ''' that is wide enough; upper band the next larger unit (weeks above days with ShowWeekNumbers).
        ''' </summary>
        Private Sub DrawScale(g As Graphics, r As Rectangle, pxDay As Double, xOf As Func(Of DateTime, Single))
            Dim ds = DateScaler
            Dim lower, upper As Unit
            If ds.UseDayNumbersNotWeeks AndAlso pxDay >= 16 Then
                lower = Unit.Day
                upper = If(ds.ShowWeekNumbers, Unit.Week, Unit.Month)
            ElseIf pxDay * 7 >= 24 Then
                lower = Unit.Week
                upper = Unit.Month
            ElseIf pxDay * 30 >= 14 Then
                lower = Unit.Month
                upper = Unit.Year
            Else
                lower = Unit.Year
                upper = Unit.Year
            End If
            Dim mid = r.Y + headerH \ 2
            Dim bodyTop = r.Y + headerH
            Using mp As New Pen(ds.ScaleMarkerColor), vp As New Pen(Color.FromArgb(90, VerticalLinesColor)) With {.DashStyle = DashStyle.Dot},
                  lowBr As New SolidBrush(ds.MarkerTextColor), upBr As New SolidBrush(ds.SpanTextColor),
                  cf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center, .FormatFlags = StringFormatFlags.NoWrap},
                  nf As New StringFormat With {.Alignment = StringAlignment.Near, .LineAlignment = StringAlignment.Center, .FormatFlags = StringFormatFlags.NoWrap}
                Dim d = Floor(ds.StartTime, lower)
                While d < ds.StopTime
                    Dim nx = NextOf(d, lower)
                    Dim x1 = xOf(d), x2 = xOf(nx)
                    g.DrawLine(mp, x1, mid, x1, bodyTop)
                    If VerticalLines Then g.DrawLine(vp, x1, bodyTop, x1, r.Bottom)
                    Dim label As String
                    Select Case lower
                        Case Unit.Day : label = d.Day.ToString()
                        Case Unit.Week : label = If(ds.ShowWeekNumbers, "W" & WeekNo(d), d.Day.ToString())
                        Case Unit.Month : label = If(x2 - x1 >= 28, d.ToString("MMM"), d.ToString("MMM").Substring(0, 1))
                        Case Else : label = d.Year.ToString()
                    End Select
                    g.DrawString(label, Font, lowBr, RectangleF.FromLTRB(x1, mid, x2, bodyTop), cf)
                    d = nx
                End While
                g.DrawLine(mp, r.X, mid, r.Right, mid)
                If upper <> lower Then
                    d = Floor(ds.StartTime, upper)
                    While d < ds.StopTime
                        Dim nx = NextOf(d, upper)
                        Dim x1 = xOf(d), x2 = xOf(nx)
                        g.DrawLine(mp, x1, r.Y, x1, mid)
                        Dim lx = Math.Max(x1, r.X) + 3, w = Math.Min(x2, r.Right) - lx
                        Dim label As String
                        Select Case upper
                            Case Unit.Week : label = "Week " & WeekNo(d) & ", " & d.ToString("MMM yyyy")
                            Case Unit.Month : label = If(w >= 90, d.ToString("MMMM yyyy"), d.ToString("MMM yy"))
                            Case Else : label = d.Year.ToString()
                        End Select
                        g.DrawString(label, Font, upBr, New RectangleF(lx, r.Y, Math.Max(0, w), mid - r.Y), nf)
                        d = nx
                    End While
                End If
            End Using
        End Sub

        Private Function WeekNo(d As DateTime) As Integer
            Return CultureInfo.InvariantCulture.Calendar.GetWeekOfYear(d, CalendarWeekRule.FirstFourDayWeek, DateScaler.StartOfWeek)
        End Function

        Private Function Floor(d As DateTime, u As Unit) As DateTime
            Select Case u
                Case Unit.Day : Return d.Date
                Case Unit.Week : Return d.Date.AddDays(-((7 + d.DayOfWeek - DateScaler.StartOfWeek) Mod 7))
                Case Unit.Month : Return New DateTime(d.Year, d.Month, 1)
                Case Else : Return New DateTime(d.Year, 1, 1)
            End Select
        End Function

        Private Shared Function NextOf(d As DateTime, u As Unit) As DateTime
            Select Case u
                Case Unit.Day : Return d.AddDays(1)
                Case Unit.Week : Return d.AddDays(7)
                Case Unit.Month : Return d.AddMonths(1)
                Case Else : Return d.AddYears(1)
            End Select
        End Function

        ''' <summary>The bar's rectangle in its row: 3 pixels margin, then the layout's insets in percent.</summary>
        Private Shared Function BarRect(rr As Rectangle, it As TimeItem, xOf As Func(Of DateTime, Single)) As RectangleF
            Dim lay = If(it.TimeItemLayout, defaultLayout)
            Dim x1 = xOf(it.Start), x2 = xOf(it.Stop)
            If x2 < x1 Then
                Dim t = x1 : x1 = x2 : x2 = t
            End If
            Dim room = rr.Height - 6.0F
            Dim y1 = rr.Y + 3 + room * lay.TopInset / 100.0F
            Dim y2 = rr.Y + 3 + room - room * lay.BottomInset / 100.0F
            If y2 - y1 < 1 Then y2 = y1 + 1
            Return RectangleF.FromLTRB(x1, y1, x2, y2)
        End Function

        Private Shared Sub DrawItem(g As Graphics, r As Rectangle, rr As Rectangle, it As TimeItem, xOf As Func(Of DateTime, Single))
            Dim lay = If(it.TimeItemLayout, defaultLayout)
            Dim b = BarRect(rr, it, xOf)
            If b.Right < r.X - 10 OrElse b.Left > r.Right + 10 Then Return
            ' Clipped to just outside the area so brushes stay a sane size.
            Dim vis = RectangleF.FromLTRB(Math.Max(b.Left, r.X - 10), b.Top, Math.Min(b.Right, r.Right + 10), b.Bottom)
            If vis.Width <= 0 Then Return
            If lay.TimeItemStyle = TimeItemStyle.BarAndTriangles Then
                Dim a = Math.Min(b.Height * 0.35F, 6.0F)
                Dim bar As New RectangleF(vis.X, b.Top, vis.Width, Math.Max(2.0F, b.Height * 0.45F))
                Using br = MakeBrush(lay, bar), sb As New SolidBrush(lay.Color)
                    g.FillRectangle(br, bar)
                    For Each x In {b.Left, b.Right}
                        g.FillPolygon(sb, {New PointF(x - a, bar.Bottom - 1), New PointF(x + a, bar.Bottom - 1), New PointF(x, bar.Bottom + a * 1.5F)})
                    Next
                End Using
            Else
                Using br = MakeBrush(lay, vis)
                    g.FillRectangle(br, vis)
                End Using
                If vis.Width >= 3 AndAlso vis.Height >= 3 Then
                    Using p As New Pen(lay.FrameColor)
                        g.DrawRectangle(p, vis.X, vis.Y, vis.Width - 1, vis.Height - 1)
                    End Using
                End If
            End If
        End Sub

        Private Shared Function MakeBrush(lay As TimeItemLayout, rc As RectangleF) As Brush
            Select Case lay.BrushKind
                Case BrushKind.Horizontal
                    Return New LinearGradientBrush(New RectangleF(rc.X, rc.Y - 1, rc.Width, rc.Height + 2), lay.GradientColor, lay.Color, LinearGradientMode.Vertical)
                Case BrushKind.RadialGradient
                    ' Light GradientColor along the middle, Color at the top and bottom edges.
                    Dim lb As New LinearGradientBrush(New RectangleF(rc.X, rc.Y - 1, rc.Width, rc.Height + 2), lay.Color, lay.GradientColor, LinearGradientMode.Vertical)
                    lb.SetBlendTriangularShape(0.5F)
                    Return lb
                Case Else
                    Return New SolidBrush(lay.Color)
            End Select
        End Function

        Private Sub DrawTexts(g As Graphics, r As Rectangle, rr As Rectangle, it As TimeItem, xOf As Func(Of DateTime, Single))
            If it.TimeItemTexts.Count = 0 Then Return
            Dim b = BarRect(rr, it, xOf)
            If (If(it.TimeItemLayout, defaultLayout)).TimeItemStyle = TimeItemStyle.BarAndTriangles Then b.Width += b.Height * 0.35F
            For Each t In it.TimeItemTexts
                Dim tl = If(t.TimeItemTextLayout, New TimeItemTextLayout)
                Dim tr = If(tl.OutsideText, RectangleF.FromLTRB(b.Right + 3, rr.Y, Math.Max(b.Right + 3, r.Right), rr.Bottom), b)
                Using sf As New StringFormat With {.Alignment = tl.HorzAlign, .LineAlignment = tl.VertAlign, .FormatFlags = StringFormatFlags.NoWrap},
                      br As New SolidBrush(tl.Color)
                    g.DrawString(t.Text, If(tl.Font, Font), br, tr, sf)
                End Using
            Next
        End Sub
#End Region

    End Class

End Namespace
