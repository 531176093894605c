Imports System.Drawing.Printing
Imports System.Globalization
Imports System.Threading
Imports TimeSheetForProject

''' <summary>
''' The month reports of December 2026 against the stand-in server's data.
''' </summary>
Public Class ReportTests

    ''' <summary>
    ''' Reads the rows the last View click gave the report, from its data source's Recordset as a
    ''' DataTable, with no filter and sorted by ID, so the assertions below can rely on index order.
    ''' </summary>
    Private Shared Function Rows(ByVal report As C1.Win.C1Report.C1Report) As DataRow()
        Return CType(report.DataSource.Recordset, DataTable).Select("", "ID")
    End Function

    ''' <summary>
    ''' Counts pages without a printer: a PreviewPrintController makes Print render each page into
    ''' memory, and GetPreviewPageInfo returns one entry per page.
    ''' </summary>
    Private Shared Function Pages(ByVal document As PrintDocument) As Integer
        Dim preview As New PreviewPrintController
        document.PrintController = preview
        document.Print()
        Return preview.GetPreviewPageInfo().Length
    End Function

    <Fact>
    Public Sub MonthReportListsTheHoursPerTaskForAllProjectsOrOne()
        ' The Start column is compared as text, so the culture is fixed to en-US for its
        ' month/day/year format and put back in the Finally for the other tests.
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        Try
            Using server As New StandInServer, dialogs As New Dialogs
                UseServer(server)
                Dim screen As New Rapportmonth
                ' Start and finish are both 10 December, yet the Start column expected below runs
                ' from 1 to 31 December, so the report covers the whole month of the picked dates.
                screen.DateTimePickerStart.Value = #12/10/2026#
                screen.DateTimePickerFinish.Value = #12/10/2026#
                screen.Show()
                Assert.Equal({"All Projects", "ERP Upgrade", "Intranet Relaunch", "Office Move"}, screen.Projects.Items.Cast(Of String)().ToArray())
                screen.View.PerformClick()
                ' Sorted by ID, the six tasks come out grouped by project, in the same order as
                ' the project list.
                Dim tasks() As DataRow = Rows(screen.C1Report1)
                Assert.Equal({"Data migration", "Test cycle", "Content inventory", "Page templates", "Floor plan", "IT relocation"}, tasks.Select(Function(r) CStr(r("TaskName"))).ToArray())
                Assert.Equal({32.5D, 22.5D, 10D, 30D, 8D, 16D}, tasks.Select(Function(r) CDec(r("ActualWork"))).ToArray())
                ' With overtime off, ActualHours equals ActualWork for each task.
                Assert.Equal({32.5D, 22.5D, 10D, 30D, 8D, 16D}, tasks.Select(Function(r) CDec(r("ActualHours"))).ToArray())
                Assert.Equal("12/1/2026 / 12/31/2026", tasks(0)("Start"))
                Assert.True(Pages(screen.C1PrintPreviewControl1.Document) >= 1)
                ' With overtime on, a task's overtime on two days adds up.
                Settings.sheetovertime = True
                screen.View.PerformClick()
                Dim migration As DataRow = Rows(screen.C1Report1)(0)
                ' ActualWork now adds the overtime to the hours: 32.5 + 4 = 36.5.
                Assert.Equal({32.5D, 4D, 36.5D}, {CDec(migration("ActualHours")), CDec(migration("OvtActualHours")), CDec(migration("ActualWork"))})

                ' Picking one project limits the rows to its two tasks.
                screen.Projects.SelectedItem = "Office Move"
                screen.View.PerformClick()
                Assert.Equal({"Floor plan", "IT relocation"}, Rows(screen.C1Report1).Select(Function(r) CStr(r("TaskName"))).ToArray())

                screen.DateTimePickerStart.Value = #6/1/2026#
                screen.DateTimePickerFinish.Value = #6/30/2026#
                screen.View.PerformClick()
                ' A month without hours gives a message instead of a report; Equal on the whole
                ' list also shows that no earlier click raised any message.
                Assert.Equal({"There are no data to show, please select different period."}, dialogs.Messages)
                screen.Close()
            End Using
        Finally
            Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub DetailedReportHasALinePerDayAndOvertimeOnlyWhenTheSettingIsOn()
        Using server As New StandInServer
            UseServer(server)
            ' The same checks run with overtime off and then on, each time on a new screen created
            ' after the setting changes.
            For Each overtime As Boolean In {False, True}
                Settings.sheetovertime = overtime
                Dim screen As New RapportmonthDetails
                screen.DateTimePickerStart.Value = #12/10/2026#
                screen.DateTimePickerFinish.Value = #12/10/2026#
                screen.Show()
                screen.View.PerformClick()
                Dim days() As DataRow = Rows(screen.C1Report1)
                ' The row count is 60 either way, so overtime comes as a column of each day row,
                ' not as extra rows.
                Assert.Equal(60, days.Length)
                Dim migration As DataRow = days.Single(Function(r) CStr(r("TaskName")) = "Data migration" And CDate(r("WorkDate")) = #12/15/2026#)
                Assert.Equal(2D, CDec(migration("ActualHours")))
                Assert.Equal(If(overtime, 2D, 0D), CDec(migration("OvtActualHours")))
                ' With overtime off the data still has the column, holding 0, but only the
                ' definition built with overtime on names the field.
                Assert.Equal(overtime, screen.C1Report1.ReportDefinition.Contains("OvtActualHours"))
                Assert.Equal({"ProjectName"}, Enumerable.Range(0, screen.C1Report1.Groups.Count).Select(Function(i) screen.C1Report1.Groups(i).Name).ToArray())
                Assert.True(Pages(screen.C1PrintPreviewControl1.Document) >= 2)
                screen.Close()
            Next
        End Using
    End Sub
End Class
