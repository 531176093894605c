Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid
Imports TimeSheetForProject

''' <summary>
''' The Time sheet against the stand-in server's data: Anna Berg's week of 14 December 2026.
''' Day columns start at 15 (Monday), the row total follows the last day.
''' </summary>
Public Class TimeSheetTests

    ''' <summary>
    ''' The date is set before Show, so the first load already reads the week of that day.
    ''' </summary>
    Private Shared Function OpenSheet(ByVal day As Date) As TimeSheet
        Dim sheet As New TimeSheet
        sheet.DateTimePicker1.Value = day
        sheet.Show()
        Return sheet
    End Function

    ''' <summary>
    ''' Searches the rows from 1, row 0 being the header, for a name in column 1. Rows at tree level
    ''' 0 or 1, the totals and projects, match on the name alone; deeper rows must also have type in
    ''' column 6, so a task's Hours and Overtime rows can be told apart. Returns -1 when nothing
    ''' matches.
    ''' </summary>
    Private Shared Function RowOf(ByVal grid As C1FlexGrid, ByVal task As String, Optional ByVal type As String = "Hours") As Integer
        For r As Integer = 1 To grid.Rows.Count - 1
            If CStr(grid(r, 1)) = task AndAlso (grid.Rows(r).Node.Level < 2 OrElse CStr(grid(r, 6)) = type) Then Return r
        Next
        Return -1
    End Function

    <Fact>
    Public Sub ReadShowsTheWeekOfThePickedDayAsATreeWithTotals()
        Using server As New StandInServer
            UseServer(server)
            Dim sheet As TimeSheet = OpenSheet(#12/16/2026#)
            Dim grid As C1FlexGrid = sheet.C1TimeSheet
            ' Wednesday 16 December opens the week that starts on Monday 14, whose header sits in
            ' column 15.
            Assert.Equal("Mon-14", grid(0, 15))
            ' Row 1 is the total of all projects.
            Assert.Equal("All Projects", grid(1, 1))
            Dim office As Integer = RowOf(grid, "Office Move")
            Assert.Equal(1, grid.Rows(office).Node.Level)
            Assert.Equal(Color.Orange, grid.Rows(office).StyleNew.BackColor)
            Dim pages As Integer = RowOf(grid, "Page templates")
            ' Columns 15 to 19 are Monday to Friday; the row total is column 22, after the seven
            ' days in 15 to 21, here 5 × 2 = 10.
            Assert.Equal({2.0, 2.0, 2.0, 2.0, 2.0}, Enumerable.Range(15, 5).Select(Function(c) CDbl(grid(pages, c))).ToArray())
            Assert.Equal(10.0, CDbl(grid(pages, 22)))
            ' Floor plan's 1.5 is part of Office Move's 3.5 for Monday, and all projects together
            ' give 9.5.
            Assert.Equal(1.5, CDbl(grid(RowOf(grid, "Floor plan"), 15)))
            Assert.Equal(3.5, CDbl(grid(office, 15)))
            Assert.Equal(9.5, CDbl(grid(1, 15)))
            Assert.Equal(43.0, CDbl(grid(1, 22)))
            ' Summary tasks and milestones get no row; a remaining-work-only task's days are grey.
            Assert.Equal(-1, RowOf(grid, "Go-live"))
            Assert.Equal(Color.DarkGray, grid.GetCellRange(RowOf(grid, "User training"), 15).StyleNew.BackColor)
            ' Saturday and Sunday are holidays.
            Assert.Equal(Color.FromArgb(224, 224, 224), grid.Cols(20).Style.BackColor)
            Assert.Equal(Color.FromArgb(255, 255, 128), grid.Cols(19).Style.BackColor)
            ' The task's comment is its note.
            Assert.Equal("Waiting for the design review on 15 December.", CType(grid.GetCellRange(pages, 1).UserData, CellNote).Text)
            sheet.Close()
        End Using
    End Sub

    <Fact>
    Public Sub EditingChecksNumbersTheDayLimitAndTheTrackingMode()
        Using server As New StandInServer, dialogs As New Dialogs
            UseServer(server)
            ' With overtime on, each task has an Overtime row right below its Hours row.
            Settings.sheetovertime = True
            Dim sheet As TimeSheet = OpenSheet(#12/16/2026#)
            Dim grid As C1FlexGrid = sheet.C1TimeSheet
            Dim migration As Integer = RowOf(grid, "Data migration")
            Assert.Equal(migration + 1, RowOf(grid, "Data migration", "Overtime"))
            ' Column 16 is Tuesday 15 December, the day with 2 hours of overtime.
            Assert.Equal(2.0, CDbl(grid(migration + 1, 16)))

            ' 23 alone is below 24, yet it is refused, so the limit counts other hours of the day
            ' too, such as the 2 hours of overtime below; the cell is emptied.
            Edit(grid, migration, 16, "23")
            Assert.Equal("Hours can not exeed 24 hours", dialogs.Messages.Last())
            Assert.Equal("", grid(migration, 16))
            Edit(grid, migration, 16, "two")
            Assert.Equal("Must be numeric", dialogs.Messages.Last())
            Assert.Equal("", grid(migration, 16))
            Dim training As Integer = RowOf(grid, "User training")
            ' User training is tracked by remaining work only, so day hours are refused for it.
            Edit(grid, training, 15, "3")
            Assert.StartsWith("The tracking method for this project is sat for for Remaining Work Only", dialogs.Messages.Last())
            Assert.Equal("", grid(training, 15))
            ' One message per refused edit, three in all.
            Assert.Equal(3, dialogs.Messages.Count)

            ' Column 5 holds the remaining work; changing it puts an X into column 9.
            Edit(grid, training, 5, "30")
            Assert.Equal("X", grid(training, 9))
            ' A project's only hours of a day set to 0 leave its row empty that day.
            Dim pages As Integer = RowOf(grid, "Page templates"), intranet As Integer = RowOf(grid, "Intranet Relaunch")
            Edit(grid, pages, 15, "0")
            ' Intranet's Monday cell is empty rather than 0, and its week total becomes 8.
            Assert.Equal("", CStr(grid(intranet, 15)))
            Assert.Equal(8.0, CDbl(grid(intranet, 22)))
            Edit(grid, migration, 15, "3")
            ' A changed day puts its X into column 8 instead, and the ERP Upgrade project's Monday
            ' total shows 5 once Data migration's Monday is 3.
            Assert.Equal("X", grid(migration, 8))
            Assert.Equal(5.0, CDbl(grid(RowOf(grid, "ERP Upgrade"), 15)))
            ' Accepted edits raise no message.
            Assert.Equal(3, dialogs.Messages.Count)
            sheet.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SaveSendsTheChangesAndTheReloadShowsThem()
        Using server As New StandInServer, dialogs As New Dialogs
            UseServer(server)
            Dim sheet As TimeSheet = OpenSheet(#12/16/2026#)
            Dim grid As C1FlexGrid = sheet.C1TimeSheet
            ' Column 17 is Wednesday 16 December; column 5 takes the remaining work.
            Edit(grid, RowOf(grid, "Data migration"), 17, "5")
            Edit(grid, RowOf(grid, "Data migration"), 5, "55")
            ' A save the server refuses keeps the changes for the next save.
            Settings.ProjectPassword = "wrong"
            ' Should the Settings screen open, it is closed at once so the test can go on.
            dialogs.OnForm("PDSSetting", Sub(f) f.Close())
            Click(sheet.imgsaveme)
            Assert.Contains("Could not access Projecterver due to missing or incorrect access information.", dialogs.Messages)
            Assert.DoesNotContain("All Hours are saved...", dialogs.Messages)
            ' The X flags in columns 8 and 9 stay, so the next save sends both changes again.
            Assert.Equal("X", grid(RowOf(grid, "Data migration"), 8))
            Assert.Equal("X", grid(RowOf(grid, "Data migration"), 9))
            Settings.ProjectPassword = "anna2003"
            Click(sheet.imgsaveme)
            Assert.Contains("All Hours are saved...", dialogs.Messages)
            Dim migration As Integer = RowOf(grid, "Data migration")
            ' After the save the sheet is reloaded: the values come back, column 8's flag is
            ' cleared and column 12 shows "1".
            Assert.Equal(5.0, CDbl(grid(migration, 17)))
            Assert.Equal(55.0, CDbl(grid(migration, 5)))
            Assert.Equal("1", grid(migration, 12))
            Assert.Equal("", grid(migration, 8))
            ' The data file records the Wednesday hours under the task's WUID, 1005.
            Assert.Contains("WUID=""1005"" Day=""2026-12-16"" Type=""1"" Value=""300000""", File.ReadAllText(server.DataFile))

            ' A changed sheet asks before it moves: Cancel stays, No moves on without saving.
            Edit(grid, migration, 18, "6")
            ' Answers are used in order by the next questions; Cancel leaves the date and the
            ' typed 6 in place.
            dialogs.Answers.Enqueue(DialogResult.Cancel)
            Click(sheet.PictureBox2)
            Assert.StartsWith("Timesheet Changed.", dialogs.Messages.Last())
            Assert.Equal(#12/16/2026#, sheet.DateTimePicker1.Value.Date)
            Assert.Equal("6", grid(migration, 18))
            ' No moves one week on, to 23 December, without saving: the file's entry for 17
            ' December keeps its earlier value.
            dialogs.Answers.Enqueue(DialogResult.No)
            Click(sheet.PictureBox2)
            Assert.Equal(#12/23/2026#, sheet.DateTimePicker1.Value.Date)
            Assert.Contains("WUID=""1005"" Day=""2026-12-17"" Type=""1"" Value=""120000""", File.ReadAllText(server.DataFile))

            ' A remaining work change asks too; a date picked and cancelled goes back, and Yes saves
            ' the days shown, not those of the picked date.
            migration = RowOf(grid, "Data migration")
            ' A remaining work change counts as a change of the sheet, so going back asks as well.
            Edit(grid, migration, 5, "40")
            dialogs.Answers.Enqueue(DialogResult.Cancel)
            Click(sheet.PictureBox1)
            Assert.StartsWith("Timesheet Changed.", dialogs.Messages.Last())
            Assert.Equal(#12/23/2026#, sheet.DateTimePicker1.Value.Date)
            Edit(grid, migration, 15, "7")
            ' Messages are counted now so the next assertion can show the date change asked
            ' exactly once.
            Dim asked As Integer = dialogs.Messages.Count
            dialogs.Answers.Enqueue(DialogResult.Cancel)
            ' Picking a date asks like the buttons do; on Cancel the picker returns to 23 December
            ' and the typed 7 stays.
            sheet.DateTimePicker1.Value = #1/6/2027#
            Assert.Equal(asked + 1, dialogs.Messages.Count)
            Assert.Equal(#12/23/2026#, sheet.DateTimePicker1.Value.Date)
            Assert.Equal("7", grid(migration, 15))
            dialogs.Answers.Enqueue(DialogResult.Yes)
            ' On Yes the shown week of 21 December is saved, Monday's 7 and the remaining work,
            ' before the week of 4 January loads; nothing is written for that new week.
            sheet.DateTimePicker1.Value = #1/6/2027#
            Assert.Equal("Mon-4", grid(0, 15))
            Dim saved As String = File.ReadAllText(server.DataFile)
            Assert.Contains("WUID=""1005"" Day=""2026-12-21"" Type=""1"" Value=""420000""", saved)
            Assert.DoesNotContain("Day=""2027-01-04""", saved)
            Assert.Contains("WUID=""1005"" Resource=""Anna Berg"" Project=""2"" Task=""1"" TrackingMode=""1"" RemainingWork=""2400000""", saved)
            sheet.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ProjectFilterAndTaskSearchHideTheOtherRows()
        Using server As New StandInServer
            UseServer(server)
            Dim sheet As TimeSheet = OpenSheet(#12/16/2026#)
            Dim grid As C1FlexGrid = sheet.C1TimeSheet
            ' Filtering by Office Move hides the other projects' task rows and project rows.
            sheet.Projects.SelectedIndex = sheet.Projects.FindString("Office Move")
            Assert.True(grid.Rows(RowOf(grid, "Floor plan")).Visible)
            Assert.False(grid.Rows(RowOf(grid, "Test cycle")).Visible)
            Assert.False(grid.Rows(RowOf(grid, "ERP Upgrade")).Visible)
            sheet.Projects.SelectedIndex = 0
            ' The search matches "Test cycle" whatever the case, hides other tasks even of the
            ' same project, and leaves the Office Move project row shown.
            sheet.searchtxt.Text = "TEST"
            sheet.btnSearch.PerformClick()
            Assert.True(grid.Rows(RowOf(grid, "Test cycle")).Visible)
            Assert.False(grid.Rows(RowOf(grid, "Data migration")).Visible)
            Assert.True(grid.Rows(RowOf(grid, "Office Move")).Visible)
            sheet.Close()
        End Using
    End Sub

    <Fact>
    Public Sub PeriodNavigationAndCollapse()
        Using server As New StandInServer, dialogs As New Dialogs
            UseServer(server)
            ' 9 December opens the week of Monday 7.
            Dim sheet As TimeSheet = OpenSheet(#12/9/2026#)
            Dim grid As C1FlexGrid = sheet.C1TimeSheet
            ' A changed sheet asks before the period changes; Yes saves it first.
            Edit(grid, RowOf(grid, "Page templates"), 15, "4")
            dialogs.Answers.Enqueue(DialogResult.Yes)
            ' Changing the period to 14 days asks once; Yes saves the edit, so the reload still
            ' shows the 4.
            sheet.dayperiod.SelectedItem = "14"
            Assert.StartsWith("Timesheet Changed.", dialogs.Messages.Single())
            ' 15 columns before the days, 14 day columns and one total: 30.
            Assert.Equal(15 + 14 + 1, grid.Cols.Count)
            Assert.Equal("Mon-7", grid(0, 15))
            Dim pages As Integer = RowOf(grid, "Page templates")
            Assert.Equal(4.0, CDbl(grid(pages, 15)))
            Assert.Equal(2.0, CDbl(grid(pages, 22)))
            ' Column 22 is now Monday 14; the total moves to column 29 and sums 26 over both
            ' weeks.
            Assert.Equal(26.0, CDbl(grid(pages, 29)))
            ' The arrows move by the period length: forward 14 days to 23 December, then back to 9
            ' December.
            Click(sheet.PictureBox2)
            Assert.Equal(#12/23/2026#, sheet.DateTimePicker1.Value.Date)
            Assert.Equal("Mon-21", grid(0, 15))
            Click(sheet.PictureBox1)
            Assert.Equal(#12/9/2026#, sheet.DateTimePicker1.Value.Date)
            ' Collapsing folds the project nodes and is stored in Settings.
            sheet.Collaps.Checked = True
            Assert.True(grid.Rows(RowOf(grid, "ERP Upgrade")).Node.Collapsed)
            Assert.True(Settings.TimeSheetCollapsed)
            sheet.Close()
        End Using
    End Sub

    <Fact>
    Public Sub HelpShowsTheHelpFileAndPrintAndPreviewReachThePrinter()
        Using server As New StandInServer, dialogs As New Dialogs
            UseServer(server)
            Dim sheet As TimeSheet = OpenSheet(#12/16/2026#)
            ' Checking Help shows the help text in RichTextBox1.
            sheet.Help.Checked = True
            Assert.True(sheet.RichTextBox1.Visible)
            Assert.Contains("Using the time sheet", sheet.RichTextBox1.Text)
            Dim setups As Integer = 0, previews As Integer = 0
            ' Counts the print setup dialogs and confirms each with OK.
            dialogs.OnForm("DialogForm", Sub(f)
                                             setups += 1
                                             Dialogs.ClickButton(f, "OK")
                                         End Sub)
            Click(sheet.Print)
            Assert.Equal(1, setups)
            dialogs.OnForm("PrintPreviewDialog", Sub(f)
                                                     previews += 1
                                                     f.Close()
                                                 End Sub)
            Click(sheet.Preview)
            ' Preview also goes through the setup dialog before its own window, which the handler
            ' closes.
            Assert.Equal(2, setups)
            Assert.Equal(1, previews)
            sheet.Close()
        End Using
    End Sub
End Class
