' Shows project tasks in a Gantt chart for a chosen date range. reload fetches the data for the
' picked dates into dtProject and fills the task check list. CreateGant then builds one root row
' per project, with a summary bar, and one child row per task; FitToScreen sets the visible range
' from getDate. Every rebuild reads dtProject, so reload must run before CreateGant, getDate or
' FitToScreen. Printing alternates a grid-plus-chart page with a chart-only page for the following
' time span, tracking its place in firstPage, startprint and stopprint.
Imports PlexityHide.GTP
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Data
Public Class Gant
    ''' <summary>
    ''' Rows of the table returned by the last successful reload; CreateGant, getDate and their
    ''' callers filter it with DataTable.Select rather than fetching again.
    ''' </summary>
    Dim dtProject As DataTable
    ''' <summary>
    ''' True when the next page printed is the grid-plus-chart page; PictureBox2_Click sets it
    ''' before preview, and pd_PrintPage flips it after each page.
    ''' </summary>
    Private firstPage As Boolean
    ''' <summary>
    ''' Date range shown on the last grid page, saved so the chart-only page can print the span that
    ''' follows and then restore the view.
    ''' </summary>
    Private startprint, stopprint As Date
    ''' <summary>
    ''' Stays False until the first reload in Gant_Load finishes, so the CheckedChanged handlers
    ''' that test it do nothing during setup.
    ''' </summary>
    Dim loaded As Boolean = False
 

    Private Sub Gant_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Moves the start picker back to day 1 of its month: on 17 March, DatePart gives 17,
            ' so 16 days are subtracted, giving 1 March.
            DateTimePickerStart.Value = DateAdd(DateInterval.Day, -1 * (DatePart(DateInterval.Day, DateTimePickerStart.Value) - 1), DateTimePickerStart.Value)

            DateTimePickerFinish.Value = DateAdd(DateInterval.Month, 1, DateTimePickerFinish.Value)
            ' Subtracting the day number of the date one month later lands on the last day of the
            ' original month: 17 March becomes 17 April, then 17 days back gives 31 March. From 31
            ' January, DateAdd clamps to 28 or 29 February, and the subtraction again gives 31
            ' January.
            DateTimePickerFinish.Value = DateAdd(DateInterval.Day, -1 * DatePart(DateInterval.Day, DateTimePickerFinish.Value), DateTimePickerFinish.Value)
            reload()
            loaded = True
            gantt1.RegisterRuntimeKey("YOUR_GTP_RUNTIME_KEY", "YOUR_GTP_LICENSE_ID")
        Catch ex As Exception
        MsgBox("Gant_Load"+ex.Message)
        End Try
      
    End Sub

    Private Sub FitToScreen()
        Try
            ' getDate with ProjectID 0 covers all shown projects, so the view runs from 15 days
            ' before the earliest start to 15 days after the latest finish. With no matching rows,
            ' getDate returns the default Date, subtracting 15 days from it throws, and the empty
            ' Catch leaves the scale unchanged.
            gantt1.DateScaler.StartTime = DateAdd(DateInterval.Day, -15, getDate(0, "Start"))
            gantt1.DateScaler.StopTime = DateAdd(DateInterval.Day, 15, getDate(0, "Finish"))
        Catch ex As Exception
        End Try

    End Sub
    Private Sub reload()
        Cursor = Cursors.WaitCursor
        Try
            ' DateDiff counts day boundaries, so 1 March to 31 March gives 30. This count is
            ' passed on as the length of the period to load.
            Dim TotalDays As Integer = DateDiff(DateInterval.Day, DateTimePickerStart.Value, DateTimePickerFinish.Value)
            If TotalDays <= 0 Then
                MsgBox("Finish date must be minimum 2 days greater than start date. Please try again.", vbCritical, "Error")
                ' Exit Try jumps past End Try, so the cursor is still reset below.
                Exit Try
            End If
            ' A Nothing result leaves dtProject, the task list and the chart as they were.
            Dim ds = GlobalData.LoadAssignmentFromPds(DateTimePickerStart.Value, TotalDays, True, False)
            If IsNothing(ds) Then Exit Try
            dtProject = ds.Tables(0)
            ' Resets the zoom step used by the two zoom buttons to its first entry.
            ZUnit.SelectedIndex = 0
            ' Summary tasks and tasks flagged as deleted are left out, matching the filter
            ' CreateGant and getDate apply.
            Dim result() As DataRow = dtProject.Select("TaskIsSummary=0 and IsDeletedFromProj=0 ", "ProjectID,TaskUID")
            TaskList.Items.Clear()
            If result.Length = 0 Then MsgBox("No Project is found in this period.", MsgBoxStyle.Information)
            For Each dr As DataRow In result
                ' The same task name can appear on several rows, so only the first is listed.
                ' Every new entry is checked or not according to selectall, which is how that box
                ' checks or clears the whole list.
                If TaskList.FindStringExact(dr("TaskName")) = -1 Then
                    TaskList.Items.Add(dr("TaskName"), selectall.Checked)
                End If
            Next
            ' When no rows were found, the list is empty and CreateGant clears the chart instead
            ' of prompting.
            CreateGant()
            FitToScreen()
    
        Catch ex As Exception
            MsgBox("reload" + ex.Message)
        End Try
           Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Returns the earliest Start or latest Finish among the rows the chart shows, under the same
    ''' task-name and finished-task filters as CreateGant; ProjectID 0 or less means all projects.
    ''' When nothing matches or the query fails, the default Date is returned.
    ''' </summary>
    Private Function getDate(ByVal ProjectID As Integer, ByVal Sort As String) As Date
        Dim found As Date
        Try
            Dim desc As String = ""
            If Sort.ToLower.Equals("finish") Then desc = " Desc"
            'SELET PROJECT TASK TO SHOW
            Dim result As String = ""
            For j = 0 To TaskList.CheckedItems.Count - 1
                If j <> 0 Then result &= " OR "
                ' Single quotes are doubled so a task name like O'Neil stays one string literal in
                ' the Select expression.
                result += " TaskName='" & CStr(TaskList.CheckedItems(j)).Replace("'", "''") & "'"
            Next
            result = "(" & result & ") AND "
            ' With every task checked, the name filter is dropped, since it would select all
            ' listed names anyway.
            If TaskList.CheckedItems.Count = TaskList.Items.Count Then result = ""
            If showfinished.Checked = False Then
                result += " PercentWorkComplete<100 AND "
            End If
            If ProjectID > 0 Then
                result &= " ProjectID=" & ProjectID & " AND "
            End If
            ' The Start and Finish columns hold text, so the sort is by characters. Because the
            ' first eight characters are year, month and day, that order matches date order;
            ' "Desc" makes row 0 the latest finish.
            Dim res() As DataRow = dtProject.Select(result + " TaskIsSummary=0 and IsDeletedFromProj=0", Sort & desc)
            If res.Length > 0 Then
                Dim dateStr As String = res(0)(Sort)

                ' Takes year, month and day from the text: "20240315" gives 15 March 2024.
                found = New DateTime(dateStr.Substring(0, 4), dateStr.Substring(4, 2), dateStr.Substring(6, 2))
            End If


        Catch ex As Exception
        End Try
        Return found
    End Function
    ''' <summary>
    ''' Rebuilds the chart tree from dtProject using the checked tasks and the showfinished box.
    ''' Sorting by ProjectID, then Start, makes each project's rows consecutive, with its earliest
    ''' task first.
    ''' </summary>
    Private Sub CreateGant()
        Cursor = Cursors.WaitCursor
        Try
            Dim SelectedProject As String = ""
            Dim result As String = ""
            For j = 0 To TaskList.CheckedItems.Count - 1
                If j <> 0 Then result &= " OR "
                result += " TaskName='" & CStr(TaskList.CheckedItems(j)).Replace("'", "''") & "'"
            Next
            ' With nothing checked, this returns before the tree is cleared, so the old chart
            ' stays visible. A period without tasks has nothing to check and empties the chart.
            If result.Length = 0 Then
                If TaskList.Items.Count = 0 Then gantt1.Grid.GridStructure.RootNodes.Clear() Else MsgBox("Please select one or more tasks...", MsgBoxStyle.Information)
                Exit Try
            End If
            result = "(" & result & ") AND "
            If TaskList.CheckedItems.Count = TaskList.Items.Count Then result = ""
            If showfinished.Checked = False Then
                result += " PercentWorkComplete<100 AND "
            End If


            ' Same base filter as reload and getDate, so the project bars measured by getDate
            ' cover the same rows drawn here.
            Dim dr1() As DataRow = dtProject.Select(result + "TaskIsSummary=0 and IsDeletedFromProj=0 ", "ProjectID,Start,TaskUID")

            Dim firstTaskPrj As Boolean = True
            gantt1.Grid.GridStructure.RootNodes.Clear()

            For Each mrow As DataRow In dr1

                Dim Datestrt = CStr(mrow.Item("start"))
                Dim Start As Date = New DateTime(Datestrt.Substring(0, 4), Datestrt.Substring(4, 2), Datestrt.Substring(6, 2))
                Datestrt = CStr(mrow.Item("Finish"))
                Dim Finish As Date = New DateTime(Datestrt.Substring(0, 4), Datestrt.Substring(4, 2), Datestrt.Substring(6, 2))
                Dim days As Double = 0
                ' A VB local declared in a loop without an initializer keeps its value across
                ' iterations. Rows after a project's first row therefore still add their task rows
                ' under that project's node.
                Dim node As GridNode
                If SelectedProject <> CStr(mrow.Item("ProjectName")) Then
                    If SelectedProject <> "" Then
                        ' Two empty root rows separate one project's block from the next; none are
                        ' added before the first project.
                        gantt1.Grid.GridStructure.RootNodes.AddNode()
                        gantt1.Grid.GridStructure.RootNodes.AddNode()
                    End If
                    node = gantt1.Grid.GridStructure.RootNodes.AddNode()
                    node.GetCell(0).Content.Value = mrow.Item("ProjectName")

                    SelectedProject = CStr(mrow.Item("ProjectName"))
                    Dim row1 As GanttRow = GanttRow.FromGridNode(node)
                    Dim titem As TimeItem = row1.Layers(0).AddNewTimeItem()
                    ' The summary bar starts at the first row of the project, which is its
                    ' earliest start because of the sort order.
                    titem.Start = Start

                    ' Length of the project bar: the days from the earliest start to the latest
                    ' finish of the shown tasks in this project. For example, 3 March to 20 March
                    ' gives 17.
                    days = DateDiff(DateInterval.Day, getDate(CInt(mrow.Item("ProjectID")), "Start"), getDate(CInt(mrow.Item("ProjectID")), "Finish"), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

                    titem.TimeItemLayout = gantt1.TimeItemLayouts.GetFromName("project")
                    titem.TimeItemLayout.TimeItemStyle = TimeItemStyle.BarAndTriangles
                    titem.TimeItemLayout.Color = Color.Gray
                    titem.TimeItemLayout.AllowChangeRow = False
                    titem.TimeItemLayout.AllowMove = False
                    titem.TimeItemLayout.AllowResizeEast = False
                    titem.TimeItemLayout.AllowResizeWest = False
                    titem.Stop = titem.Start.AddDays(days)
                End If
                Dim mchildnode As GridNode
                mchildnode = node.SubNodes.AddNode
                Dim crow As GanttRow = GanttRow.FromGridNode(mchildnode)
                crow.CollisionDetect = False
                ' The two added layers hold the full task bar and the progress bar below, at
                ' Layers(0) and Layers(1).
                crow.Layers.AddLayer()
                crow.Layers.AddLayer()
                mchildnode.GetCell(0).Content.Value = mrow.Item("TaskName")
                mchildnode.GetCell(1).Content.Value = Start.ToShortDateString
                mchildnode.GetCell(2).Content.Value = Finish.ToShortDateString
                ' The stored work values are divided by 60000 for display: 480000 gives "8h".
                mchildnode.GetCell(3).Content.Value = CDbl(mrow.Item("Work")) / 60000 & "h"
                mchildnode.GetCell(4).Content.Value = CDbl(mrow.Item("ActualWork")) / 60000 & "h"
                mchildnode.GetCell(5).Content.Value = CDbl(mrow.Item("RemainingWork")) / 60000 & "h"
                mchildnode.GetCell(6).Content.Value = mrow.Item("PercentWorkComplete") & "%"

                Dim item1, Item2 As TimeItem
                item1 = crow.Layers(0).AddNewTimeItem()
                Item2 = crow.Layers(1).AddNewTimeItem()
                item1.TimeItemLayout = gantt1.TimeItemLayouts.GetFromName("task")
                Item2.TimeItemLayout = gantt1.TimeItemLayouts.GetFromName("Percent")
                days = DateDiff(DateInterval.Day, Start, Finish, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

                item1.TimeItemLayout.AllowChangeRow = False
                item1.TimeItemLayout.AllowMove = False
                item1.TimeItemLayout.AllowResizeEast = False
                item1.TimeItemLayout.AllowResizeWest = False


                Item2.TimeItemLayout.AllowChangeRow = False
                Item2.TimeItemLayout.AllowMove = False
                Item2.TimeItemLayout.AllowResizeEast = False
                Item2.TimeItemLayout.AllowResizeWest = False

                item1.TimeItemLayout.Color = Color.DarkBlue
                item1.TimeItemLayout.BrushKind = BrushKind.RadialGradient
                item1.TimeItemLayout.GradientColor = Color.FromArgb(192, 192, 255)

                ' CInt rounds a fractional percentage to the nearest whole number.
                Dim percentcom As Integer = CInt(mrow.Item("PercentWorkComplete"))
                If firstTaskPrj Then
                    firstTaskPrj = False
                    ' Only the first drawn task sets the start of the view; the callers then run
                    ' FitToScreen, which resets the range.
                    gantt1.DateScaler.StartTime = Start
                End If
                item1.Start = Start
                item1.Stop = item1.Start.AddDays(days)
                ' The progress bar covers the completed share of the task's days: a 10-day task at
                ' 40% gives a 4-day bar starting at the task start.
                days *= percentcom / 100

                Item2.Start = item1.Start
                Item2.Stop = item1.Start.AddDays(days)
                Dim tit As TimeItemText = New TimeItemText
                tit.Text = percentcom & "%"

                tit.TimeItemTextLayout = New TimeItemTextLayout
                tit.TimeItemTextLayout.Font = New Font("Arial", 8, FontStyle.Bold)
                tit.TimeItemTextLayout.Color = Color.Blue
                tit.TimeItemTextLayout.HorzAlign = StringAlignment.Near
                tit.TimeItemTextLayout.VertAlign = StringAlignment.Center
                ' The percentage label is drawn outside the task bar, to the left side given by
                ' the Near alignment.
                tit.TimeItemTextLayout.OutsideText = True

                item1.TimeItemTexts.Add(tit)
            Next
      
        Catch ex As Exception
        MsgBox("CreateGant"+ex.Message)
        End Try
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' A simpler build of the same tree. It takes every non-summary, non-deleted row, ignores the
    ''' check list and the showfinished box, and does not clear existing nodes or add spacer rows.
    ''' Its progress bar gets a new layout inset 35 from the top and bottom.
    ''' </summary>
    Private Sub CreateGant__()

        Try
            Dim SelectedProject As String = ""


            Dim dr1() As DataRow = dtProject.Select("TaskIsSummary=0 and IsDeletedFromProj=0 ", "ProjectID,Start,TaskUID")

            Dim firstTaskPrj As Boolean = True

            For Each mrow As DataRow In dr1

                Dim Datestrt = CStr(mrow.Item("start"))
                Dim Start As Date = New DateTime(Datestrt.Substring(0, 4), Datestrt.Substring(4, 2), Datestrt.Substring(6, 2))
                Datestrt = CStr(mrow.Item("Finish"))
                Dim Finish As Date = New DateTime(Datestrt.Substring(0, 4), Datestrt.Substring(4, 2), Datestrt.Substring(6, 2))
                Dim days As Double = 0
                Dim node As GridNode
                If SelectedProject <> CStr(mrow.Item("ProjectName")) Then
                    node = gantt1.Grid.GridStructure.RootNodes.AddNode()
                    node.GetCell(0).Content.Value = mrow.Item("ProjectName")

                    SelectedProject = CStr(mrow.Item("ProjectName"))
                    Dim row1 As GanttRow = GanttRow.FromGridNode(node)
                    Dim titem As TimeItem = row1.Layers(0).AddNewTimeItem()
                    titem.Start = Start

                    days = DateDiff(DateInterval.Day, getDate(CInt(mrow.Item("ProjectID")), "Start"), getDate(CInt(mrow.Item("ProjectID")), "Finish"), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

                    ' This changes the layout the new summary item already holds, since no named
                    ' layout is assigned here.
                    titem.TimeItemLayout.TimeItemStyle = TimeItemStyle.BarAndTriangles
                    titem.TimeItemLayout.Color = Color.Gray
                    titem.Stop = titem.Start.AddDays(days)
                End If
                Dim mchildnode As GridNode
                mchildnode = node.SubNodes.AddNode
                Dim crow As GanttRow = GanttRow.FromGridNode(mchildnode)
                crow.CollisionDetect = False
                crow.Layers.AddLayer()
                crow.Layers.AddLayer()
                mchildnode.GetCell(0).Content.Value = mrow.Item("TaskName")
                mchildnode.GetCell(1).Content.Value = Start.ToShortDateString
                mchildnode.GetCell(2).Content.Value = Finish.ToShortDateString
                mchildnode.GetCell(3).Content.Value = CDbl(mrow.Item("Work")) / 60000 & "h"
                mchildnode.GetCell(4).Content.Value = CDbl(mrow.Item("ActualWork")) / 60000 & "h"
                mchildnode.GetCell(5).Content.Value = CDbl(mrow.Item("RemainingWork")) / 60000 & "h"
                mchildnode.GetCell(6).Content.Value = mrow.Item("PercentWorkComplete") & "%"

                Dim item1, Item2 As TimeItem
                item1 = crow.Layers(0).AddNewTimeItem()
                Item2 = crow.Layers(1).AddNewTimeItem()

                Item2.TimeItemLayout = New TimeItemLayout
                Item2.TimeItemLayout.TopInset = 35
                Item2.TimeItemLayout.BottomInset = 35
                Item2.TimeItemLayout.Color = Color.Black
                days = DateDiff(DateInterval.Day, Start, Finish, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

                item1.TimeItemLayout.AllowChangeRow = False
                item1.TimeItemLayout.AllowMove = False
                item1.TimeItemLayout.AllowResizeEast = False
                item1.TimeItemLayout.AllowResizeWest = False

                Item2.TimeItemLayout.AllowChangeRow = False
                Item2.TimeItemLayout.AllowMove = False
                Item2.TimeItemLayout.AllowResizeEast = False
                Item2.TimeItemLayout.AllowResizeWest = False


                item1.TimeItemLayout.Color = Color.DarkBlue
                item1.TimeItemLayout.BrushKind = BrushKind.RadialGradient
                item1.TimeItemLayout.GradientColor = Color.FromArgb(192, 192, 255)
                item1.TimeItemLayout.Shadow = False
                item1.TimeItemLayout.TimeItemStyle = TimeItemStyle.Rectangle

                Dim percentcom As Integer = CInt(mrow.Item("PercentWorkComplete"))
                If firstTaskPrj Then
                    firstTaskPrj = False
                    gantt1.DateScaler.StartTime = Start
                End If
                item1.Start = Start
                item1.Stop = item1.Start.AddDays(days)
                days *= percentcom / 100

                Item2.Start = item1.Start
                Item2.Stop = item1.Start.AddDays(days)
                Dim tit As TimeItemText = New TimeItemText
                tit.Text = percentcom & "%"

                tit.TimeItemTextLayout = New TimeItemTextLayout
                tit.TimeItemTextLayout.Font = New Font("Arial", 8, FontStyle.Bold)
                tit.TimeItemTextLayout.Color = Color.Blue
                tit.TimeItemTextLayout.HorzAlign = StringAlignment.Near
                tit.TimeItemTextLayout.VertAlign = StringAlignment.Center
                tit.TimeItemTextLayout.OutsideText = True

                item1.TimeItemTexts.Add(tit)
            Next

          
        Catch ex As Exception
        MsgBox("CreateGant"+ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Pages come in pairs. The first prints the grid and the chart for the current range and saves
    ''' that range. The second shifts the scale to the next span of equal length, prints the chart
    ''' only, and then restores the range. For example, a view of 1 to 31 March is followed by a
    ''' page for 31 March to 30 April.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        Dim HasMorePages As Boolean = False
        ' The page area starts 20 units from the top-left corner, and ends 20 units inside the
        ' right margin and 100 units above the bottom margin.
        Dim printrect As Rectangle = Rectangle.FromLTRB(20, 20, _
                   ev.MarginBounds.Right - 20, _
                   ev.MarginBounds.Bottom - 100)


        If firstPage Then

            gantt1.PrintPage(ev.Graphics, printrect, _
                    gantt1.GridWidth, 50, False, HasMorePages, True)


            startprint = gantt1.DateScaler.StartTime
            stopprint = gantt1.DateScaler.StopTime
            ' PrintPage reports through HasMorePages whether the print job goes on after this
            ' page.
            ev.HasMorePages = HasMorePages

            firstPage = False
        Else

            gantt1.DateScaler.TimeSpanSet(stopprint, stopprint.Add( _
                stopprint.Subtract(startprint)))

            gantt1.PrintPage(ev.Graphics, printrect, _
                    1, gantt1.GridWidth, True, HasMorePages, False)

            gantt1.DateScaler.TimeSpanSet(startprint, stopprint)
            ev.HasMorePages = HasMorePages
            firstPage = True
        End If

    End Sub

    Public Sub pd_BeginPrint(ByVal sender As Object, _
            ByVal e As System.Drawing.Printing.PrintEventArgs)

        ' Prepares the chart for a print run before the first page; pd_EndPrint ends it after the
        ' last page. Both are wired up in PictureBox2_Click.
        gantt1.PrintInit(Nothing)
    End Sub
    Public Sub pd_EndPrint(ByVal sender As Object, _
           ByVal e As System.Drawing.Printing.PrintEventArgs)

        gantt1.PrintEnd()

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gantt1.DateScalerProperties.UseDayNumbersNotWeeks = CheckBox1.Checked
        gantt1.Refresh()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        gantt1.DateScalerProperties.ShowWeekNumbers = CheckBox2.Checked
        gantt1.Refresh()
    End Sub

    ''' <summary>
    ''' Shows the grid at width 300 or hides it at width 0.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CheckBox3.Checked Then
            gantt1.GridWidth = 300
        Else
            gantt1.GridWidth = 0
        End If
    End Sub


        Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
            Dim pd As New System.Drawing.Printing.PrintDocument() ' set up a print document for printing


            Dim psd As New PageSetupDialog() ' set up the page setup dialog
            ' Starts the dialog on new page and printer settings; cancelling it ends the print
            ' without opening a preview.
            psd.PageSettings = New System.Drawing.Printing.PageSettings()
            psd.PrinterSettings = New System.Drawing.Printing.PrinterSettings()
            psd.ShowNetwork = False
            If psd.ShowDialog() <> DialogResult.OK Then Exit Sub

            pd.PrinterSettings = psd.PrinterSettings ' copy the dialogs printer settings
            pd.DefaultPageSettings = psd.PageSettings


            ' Handlers are attached to this new document only, so each print job gets exactly one
            ' set.
            AddHandler pd.PrintPage, AddressOf Me.pd_PrintPage ' doesn't set up automatically

            AddHandler pd.BeginPrint, AddressOf Me.pd_BeginPrint ' doesn't set up automatically
            AddHandler pd.EndPrint, AddressOf Me.pd_EndPrint

            ' Reset so the preview always begins with the grid page, even if an earlier run
            ' stopped after an odd page.
            firstPage = True

            PrintPreviewDialog2.Document = pd
            PrintPreviewDialog2.ShowDialog(Me)
        End Sub

    Private Sub Projects_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Search.Click

        ' Rebuilds from the data already loaded, applying the current checks and filters. Changed
        ' dates only take effect through Button1, which reloads.
        CreateGant()
        FitToScreen()
    End Sub


    Private Sub zomin_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zomin.Click
        ' Widens the view by the selected zoom step on each side: a step of 7 moves the start back
        ' 7 days and the stop forward 7 days.
        gantt1.DateScaler.StartTime = gantt1.DateScaler.StartTime.AddDays(-CDbl(ZUnit.SelectedItem))
        gantt1.DateScaler.StopTime = gantt1.DateScaler.StopTime.AddDays(ZUnit.SelectedItem)
        gantt1.Refresh()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Narrows the view by the selected step on each side, the reverse of zomin.
        gantt1.DateScaler.StartTime = gantt1.DateScaler.StartTime.AddDays(ZUnit.SelectedItem)
        gantt1.DateScaler.StopTime = gantt1.DateScaler.StopTime.AddDays(-CDbl(ZUnit.SelectedItem))
        gantt1.Refresh()
    End Sub

    Private Sub showfinished_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles showfinished.CheckedChanged
        If loaded Then
            CreateGant()
            FitToScreen()
        End If
        
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        FitToScreen()

    End Sub

    ''' <summary>
    ''' If selectall was clear, checking it fires its CheckedChanged handler, which reloads once
    ''' before this call.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        selectall.Checked = True
        reload()
    End Sub

    ''' <summary>
    ''' Reloads the data so every task is re-added with the new check state of selectall.
    ''' </summary>
    Private Sub selectall_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selectall.CheckedChanged
        If loaded = False Then Exit Sub
        Try
        reload()
        Catch ex As Exception
        End Try
        
    End Sub

    Private Sub CheckBox3_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If loaded = False Then Exit Sub
        If CheckBox3.Checked = False Then
            ' When unchecked, the grid collapses to width 1.
            gantt1.GridWidth = 1
        Else
            gantt1.GridWidth = 300
        End If
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens the page setup dialog on new default settings without starting a print.
        Dim psd As New PageSetupDialog() ' set up the page setup dialog
        psd.PageSettings = New System.Drawing.Printing.PageSettings()
        psd.PrinterSettings = New System.Drawing.Printing.PrinterSettings()
        psd.ShowNetwork = False
        psd.ShowDialog()
    End Sub
End Class
