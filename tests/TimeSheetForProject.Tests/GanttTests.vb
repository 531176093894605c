Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports PlexityHide.GTP
Imports TimeSheetForProject

''' <summary>
''' The Gantt chart of December 2026 against the stand-in server's data.
''' </summary>
Public Class GanttTests

    ''' <summary>
    ''' Both pickers are set to the same day before Show, so the screen loads against that date. The
    ''' Gantt control is expected as the first control of the right panel and comes back through
    ''' chart. The caller must Close the returned screen.
    ''' </summary>
    Private Shared Function OpenChart(ByRef chart As Gantt) As Gant
        Dim screen As New Gant
        screen.DateTimePickerStart.Value = #12/10/2026#
        screen.DateTimePickerFinish.Value = #12/10/2026#
        screen.Show()
        chart = CType(screen.SplitContainer1.Panel2.Controls(0), Gantt)
        Return screen
    End Function

    ''' <summary>
    ''' Column 0 holds the name. Rows without one give Nothing, such as the empty rows between
    ''' projects.
    ''' </summary>
    Private Shared Function Names(ByVal nodes As GridNodes) As String()
        Return nodes.Select(Function(n) CStr(n.GetCell(0).Content.Value)).ToArray()
    End Function

    <Fact>
    Public Sub TheChartShowsEachProjectWithItsTasksAsBars()
        Using server As New StandInServer
            UseServer(server)
            Dim chart As Gantt = Nothing
            Dim screen As Gant = OpenChart(chart)
            Dim roots As GridNodes = chart.Grid.GridStructure.RootNodes
            ' Each project row is followed by two empty rows, except the last project's, so three
            ' projects give seven roots.
            Assert.Equal({"Intranet Relaunch", Nothing, Nothing, "ERP Upgrade", Nothing, Nothing, "Office Move"}, Names(roots))
            Assert.Equal({"Content inventory", "Page templates", "Go-live"}, Names(roots(0).SubNodes))
            ' The project row's first bar in layer 0 is the summary, spanning the project's dates
            ' with the "Project" layout.
            Dim summary As TimeItem = GanttRow.FromGridNode(roots(0)).Layers(0).Items(0)
            ' These are the earliest start and the latest finish. The 15-day fit gives 2 Nov − 15
            ' = 18 Oct and 26 Feb + 15 = 13 Mar.
            Assert.Equal({#11/2/2026#, #2/26/2027#}, {summary.Start, summary.Stop})
            Assert.Equal("Project", summary.TimeItemLayout.Name)
            Dim inventory As GanttRow = GanttRow.FromGridNode(roots(0).SubNodes(0))
            Assert.Equal({#11/2/2026#, #12/11/2026#}, {inventory.Layers(0).Items(0).Start, inventory.Layers(0).Items(0).Stop})
            ' Layer 1 holds a second bar that is expected to end on the same day as the task bar.
            Assert.Equal(#12/11/2026#, inventory.Layers(1).Items(0).Stop)
            ' Completion is shown both in the bar's text and in grid column 6.
            Assert.Equal("100%", inventory.Layers(0).Items(0).TimeItemTexts(0).Text)
            Assert.Equal("100%", roots(0).SubNodes(0).GetCell(6).Content.Value)
            ' Fit to screen: 15 days around the earliest start and the latest finish.
            Assert.Equal({#10/18/2026#, #3/13/2027#}, {chart.DateScaler.StartTime, chart.DateScaler.StopTime})
            screen.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TaskListShowFinishedAndSelectAllFilterTheChart()
        ' Renaming "IT relocation" to "Floor" makes one task name begin another, "Floor plan".
        Using server As New StandInServer(Function(d) d.Replace("Name=""IT relocation""", "Name=""Floor""")), dialogs As New Dialogs
            UseServer(server)
            Dim chart As Gantt = Nothing
            Dim screen As Gant = OpenChart(chart)
            Dim roots As GridNodes = chart.Grid.GridStructure.RootNodes
            ' A name that begins another task's name is listed too.
            Assert.Contains("Floor", screen.TaskList.Items.Cast(Of String)())
            ' Hiding finished tasks is expected to drop Content inventory, the task shown at 100%.
            screen.showfinished.Checked = False
            Assert.Equal({"Page templates", "Go-live"}, Names(roots(0).SubNodes))
            For i As Integer = 0 To screen.TaskList.Items.Count - 1
                ' Only "Floor plan" is checked, so the result below shows that "Floor" is not
                ' matched by its prefix.
                screen.TaskList.SetItemChecked(i, CStr(screen.TaskList.Items(i)) = "Floor plan")
            Next
            screen.Search.PerformClick()
            Assert.Equal({"Office Move"}, Names(roots))
            Assert.Equal({"Floor plan"}, Names(roots(0).SubNodes))
            ' After the search, the range is expected to narrow to the one remaining task.
            Assert.Equal({#11/16/2026#, #1/2/2027#}, {chart.DateScaler.StartTime, chart.DateScaler.StopTime})
            ' Clearing selectall unchecks every item and shows exactly one message.
            screen.selectall.Checked = False
            Assert.Equal(0, screen.TaskList.CheckedItems.Count)
            Assert.Equal({"Please select one or more tasks..."}, dialogs.Messages)
            screen.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ZoomFitGridAndAFinishBeforeTheStart()
        Using server As New StandInServer, dialogs As New Dialogs
            UseServer(server)
            Dim chart As Gantt = Nothing
            Dim screen As Gant = OpenChart(chart)
            ' With unit index 2, PictureBox1 narrows the fitted range by five days at each end: 18
            ' Oct + 5 = 23 Oct and 13 Mar − 5 = 8 Mar.
            screen.ZUnit.SelectedIndex = 2
            Click(screen.PictureBox1)
            Assert.Equal({#10/23/2026#, #3/8/2027#}, {chart.DateScaler.StartTime, chart.DateScaler.StopTime})
            ' Each zomin click widens the range by five days at each end: 23 Oct − 10 = 13 Oct and
            ' 8 Mar + 10 = 18 Mar.
            Click(screen.zomin)
            Click(screen.zomin)
            Assert.Equal({#10/13/2026#, #3/18/2027#}, {chart.DateScaler.StartTime, chart.DateScaler.StopTime})
            ' PictureBox3 returns to the 15-day fit.
            Click(screen.PictureBox3)
            Assert.Equal({#10/18/2026#, #3/13/2027#}, {chart.DateScaler.StartTime, chart.DateScaler.StopTime})
            ' CheckBox3 hides the grid, leaving a width of 1, and showing it again restores 300.
            screen.CheckBox3.Checked = False
            Assert.Equal(1, chart.GridWidth)
            screen.CheckBox3.Checked = True
            Assert.Equal(300, chart.GridWidth)
            ' A finish equal to the start fails the two-day minimum, and only the message is
            ' expected.
            screen.DateTimePickerFinish.Value = screen.DateTimePickerStart.Value
            screen.Button1.PerformClick()
            Assert.Equal({"Finish date must be minimum 2 days greater than start date. Please try again."}, dialogs.Messages)
            ' A period without tasks empties the chart.
            Using empty As New StandInServer(Function(d) d.Replace("Deleted=""0""", "Deleted=""1"""))
                UseServer(empty)
                screen.DateTimePickerFinish.Value = #12/31/2026#
                screen.Button1.PerformClick()
                Assert.Equal(0, chart.Grid.GridStructure.RootNodes.Count)
                Assert.Equal("No Project is found in this period.", dialogs.Messages.Last())
                ' The validation message and this one are the only two recorded.
                Assert.Equal(2, dialogs.Messages.Count)
            End Using
            screen.Close()
        End Using
    End Sub

    <Fact>
    Public Sub PrintPreviewHasTheGridPageThenTheTimePage()
        Using server As New StandInServer, dialogs As New Dialogs
            UseServer(server)
            Dim chart As Gantt = Nothing
            Dim screen As Gant = OpenChart(chart)
            Dim document As PrintDocument = Nothing
            ' This form is matched by its Name. The action keeps the document and closes the
            ' preview so the click returns.
            dialogs.OnForm("PrintPreviewDialog2", Sub(f)
                                                      document = CType(f, PrintPreviewDialog).Document
                                                      f.Close()
                                                  End Sub)
            ' Cancel in page setup shows no preview.
            dialogs.OnForm("DialogForm", Sub(f) Dialogs.ClickButton(f, "Cancel"))
            ' Cancelling page setup is expected to leave document Nothing, because no preview
            ' opens.
            Click(screen.PictureBox2)
            Assert.Null(document)
            ' OnForm replaces the earlier action, so the next page setup picks landscape and
            ' confirms.
            dialogs.OnForm("DialogForm", Sub(f)
                                             Landscape(f)
                                             Dialogs.ClickButton(f, "OK")
                                         End Sub)
            Click(screen.PictureBox2)
            Assert.NotNull(document)
            Assert.True(document.DefaultPageSettings.Landscape)
            ' PreviewPrintController renders the pages into memory instead of to a printer, so the
            ' page count can be read.
            Dim pages As New PreviewPrintController
            document.PrintController = pages
            document.Print()
            Assert.Equal(2, pages.GetPreviewPageInfo().Length)
            ' Printing is expected to leave the chart's range unchanged.
            Assert.Equal({#10/18/2026#, #3/13/2027#}, {chart.DateScaler.StartTime, chart.DateScaler.StopTime})
            screen.Close()
        End Using
    End Sub

    Private Shared Sub Landscape(ByVal window As Control)
        For Each c As Control In window.Controls
            ' The "&" is removed because a mnemonic can be part of the radio button's text.
            If TypeOf c Is RadioButton AndAlso c.Text.Replace("&", "") = "Landscape" Then CType(c, RadioButton).Checked = True
            Landscape(c)
        Next
    End Sub
End Class
