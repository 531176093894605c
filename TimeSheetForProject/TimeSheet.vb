' Shows one user's assignments as an editable time sheet for one period in a C1FlexGrid tree, and
' writes edited hours and remaining work back through GlobalData.ExecutePds as XML requests.
' reloadSheet drives the display: SetupGrid rebuilds the columns for TimeSheetDays days, FetchData
' adds an All Projects row, project rows and task rows, and then the totals and colours are
' applied. C1TimeSheet_AfterEdit validates each edit and marks hidden flag columns with X.
' isChanged reads those flags, saveNow sends each flagged row through saveTimeSheet, and change
' offers that save before the sheet is rebuilt. shownDate and the TimeSheetDays setting are shared
' by nearly every method, so the column layout and the period saved must stay in step with them.
Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid

Public Class TimeSheet

    ''' <summary>
    ''' Stays False until TimeSheet_Load has finished its first reload, so
    ''' Projects_SelectedIndexChanged and Collaps_CheckedChanged ignore the events raised while the
    ''' form sets its controls and fills the grid.
    ''' </summary>
    Private loaded As Boolean = False
    ''' <summary>
    ''' The picked date whose period the grid shows; saves write to that period's days.
    ''' </summary>
    Private shownDate As Date

    Private Sub TimeSheet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' Rebuilds the sheet from scratch: SetupGrid clears every row, so any unsaved edit is lost
    ''' here, and callers that care offer to save first. With load False only the header row
    ''' remains. With load True the period's data is fetched, then rows, tree subtotal, sums and
    ''' colours are built in that order, because SetTotals and setHourColor read the rows FetchData
    ''' adds. Exceptions are swallowed and the cursor is still reset.
    ''' </summary>
    Private Sub reloadSheet(ByVal load As Boolean)
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Text = "Time Sheet for " + My.Settings.ProjectUserName
            setDate()
            SetupGrid()
            ' Recorded before the load, so saveTimeSheet and change keep working on this period
            ' even after the picker has moved.
            shownDate = DateTimePicker1.Value
            If load Then
                ' Tables(0) supplies the task rows and Tables(2) the per-day values that FetchData
                ' looks up by day and WUID.
                Dim Data As DataSet = GlobalData.LoadAssignmentFromPds(DateTimePicker1.Value, My.Settings.TimeSheetDays, False, True)
                If Not IsNothing(Data) Then
                    FetchData(Data.Tables(0), Data.Tables(2))
                    MakeTotal()
                    SetTotals()
                    setHourColor()
                End If
            End If

        Catch ex As Exception

        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Hides the project-name column, since project rows also carry the name in the task-name
    ''' column, draws the tree in the task-name column and calls the grid's Subtotal with the Sum
    ''' aggregate at level 0 on column 0. Errors are shown in a message box.
    ''' </summary>
    Private Sub MakeTotal()
        Try
            C1TimeSheet.Cols(SheetCount.ProjectName).Visible = False
            C1TimeSheet.Tree.Style = C1.Win.C1FlexGrid.TreeStyleFlags.Simple
            C1TimeSheet.Tree.Column = SheetCount.TaskName
            C1TimeSheet.Subtotal(C1.Win.C1FlexGrid.AggregateEnum.Sum, 0, 0, 0, "{0}")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Restores the saved options into the controls before the first reload, so the overtime choice
    ''' and period length used by SetupGrid and FetchData match the settings. The grid is filled
    ''' from the server only when Automatic read is on; otherwise the user loads it with btAutoRead.
    ''' loaded becomes True only when every step before it succeeded.
    ''' </summary>
    Private Sub TimeSheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' An empty period setting is replaced by 7 days and saved, so later uses of
            ' TimeSheetDays have a day count.
            If My.Settings.TimeSheetDays.Equals("") Then
                My.Settings.TimeSheetDays = 7
                My.Settings.Save()
            End If
            Collaps.Checked = My.Settings.TimeSheetCollapsed
            autoread.Checked = My.Settings.AutoTimeSheetRead
            btAutoRead.Visible = Not autoread.Checked
            dayperiod.SelectedText = My.Settings.TimeSheetDays
            ovtTime.Checked = My.Settings.sheetovertime
            C1TimeSheet.Cols(SheetCount.Type).Visible = My.Settings.sheetovertime
            reloadSheet(autoread.Checked)
            ' A CellNoteManager is built on the grid, and setHourColor runs again on the loaded
            ' rows.
            Dim manager As New CellNoteManager(C1TimeSheet) : setHourColor()
            loaded = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Walks every data row once. Project rows (level 1) are collapsed or expanded by the
    ''' TimeSheetCollapsed setting. Rows with a numeric WUID, the Hours and Overtime rows, get blue
    ''' day cells when taskupdated is 1 and gray ones otherwise. Row 1, the All Projects row, gets
    ''' bold wheat text on dark orange across all columns.
    ''' </summary>
    Private Sub setHourColor()
        Try
            For r As Integer = 1 To C1TimeSheet.Rows.Count - 1
                If C1TimeSheet.Rows(r).Node.Level = 1 Then C1TimeSheet.Rows(r).Node.Collapsed = My.Settings.TimeSheetCollapsed
                If IsNumeric(C1TimeSheet(r, SheetCount.WUID)) Then
                    Dim t As Integer = CInt(C1TimeSheet(r, SheetCount.taskupdated))
                    Dim c As Drawing.Color = Drawing.Color.Gray
                    If t = 1 Then c = Drawing.Color.Blue
                    ' The range covers exactly the day columns: with 7 days it runs from
                    ' Calenderstart to Calenderstart + 6, leaving the Total column unstyled.
                    C1TimeSheet.GetCellRange(r, SheetCount.Calenderstart, r, SheetCount.Calenderstart + (My.Settings.TimeSheetDays - 1)).StyleNew.ForeColor = c
                ElseIf r = 1 Then
                    Dim cr As CellRange = C1TimeSheet.GetCellRange(1, 0, 1, C1TimeSheet.Cols.Count - 1)
                    cr.StyleNew.Font = New Font(C1TimeSheet.Font, FontStyle.Bold)
                    cr.StyleNew.ForeColor = Color.Wheat
                    cr.StyleNew.BackColor = Color.FromArgb(192, 64, 0)
                End If
            Next
        Catch ex As Exception
            MsgBox("setHourColor" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the day cells of each project row and of row 1 with sums, then the Total column of
    ''' every row. It relies on FetchData's layout: row 1 is All Projects, and each project row has
    ''' an empty WUID and is followed by its task rows, whose WUID is set. Row visibility is not
    ''' read, so rows hidden by search still add to the sums.
    ''' </summary>
    Private Sub SetTotals()
        Try
            Dim total As Double = 0, lastrow As Integer = 0
            ' One pass per day column. Example: project A with tasks of 3 and 2 hours and project
            ' B with one task of 4 hours on a day gives A's row 5, B's row 4 and row 1 the running
            ' sum 9, stored as text.
            For kol As Integer = 0 To My.Settings.TimeSheetDays - 1
                ' Row 1 is cleared first so its sum is rebuilt rather than added to a previous
                ' value.
                C1TimeSheet.Rows(1)(kol + SheetCount.Calenderstart) = ""
                For r As Integer = 2 To C1TimeSheet.Rows.Count - 1
                    ' Hours and Overtime rows both carry a WUID, so overtime is summed together
                    ' with normal hours.
                    Dim task As String = C1TimeSheet.Rows(r)(SheetCount.WUID)
                    If task <> "" Then
                        Dim theHour As String = C1TimeSheet.Rows(r)(kol + SheetCount.Calenderstart)
                        If Not theHour.Equals("") Then
                            total = CDbl(theHour) + total
                        End If
                    Else
                        ' A header row ends the previous group. A group whose sum is 0 leaves its
                        ' project row empty that day.
                        If lastrow > 0 Then C1TimeSheet.Rows(lastrow)(kol + SheetCount.Calenderstart) = ""
                        If lastrow > 0 And total > 0 Then
                            C1TimeSheet.Rows(lastrow)(kol + SheetCount.Calenderstart) = total
                            If C1TimeSheet.Rows(1)(kol + SheetCount.Calenderstart) = "" Then C1TimeSheet.Rows(1)(kol + SheetCount.Calenderstart) = "0"
                            Dim h As Double = CDbl(C1TimeSheet.Rows(1)(kol + SheetCount.Calenderstart))
                            h = h + total
                            C1TimeSheet.Rows(1)(kol + SheetCount.Calenderstart) = CStr(h)
                            total = 0
                        End If
                        lastrow = r
                    End If
                Next

                ' The last project has no header after it, so its sum is written here after the
                ' row loop. lastrow is not reset between day columns; at the next column's first
                ' header it points at the last project, whose cell for that column is cleared
                ' there and filled here.
                If lastrow > 0 Then C1TimeSheet.Rows(lastrow)(kol + SheetCount.Calenderstart) = ""
                If total > 0 Then
                    C1TimeSheet.Rows(lastrow)(kol + SheetCount.Calenderstart) = total
                    If C1TimeSheet.Rows(1)(kol + SheetCount.Calenderstart) = "" Then C1TimeSheet.Rows(1)(kol + SheetCount.Calenderstart) = "0"
                    Dim h As Double = CDbl(C1TimeSheet.Rows(1)(kol + SheetCount.Calenderstart))
                    h = h + total
                    C1TimeSheet.Rows(1)(kol + SheetCount.Calenderstart) = CStr(h)
                    total = 0
                End If
            Next
            ' Second pass: each row's Total column is the sum of its non-empty day cells,
            ' including row 1 and project rows, which now hold the sums from above. Example over 7
            ' days with 8, 8 and 4 gives 20.
            For r As Integer = 1 To C1TimeSheet.Rows.Count - 1
                total = 0
                For kol As Integer = 0 To My.Settings.TimeSheetDays - 1
                    Dim stringhour As String = C1TimeSheet.Rows(r)(kol + SheetCount.Calenderstart)
                    If Not stringhour.Equals("") Then total = CDbl(stringhour) + total
                Next
                C1TimeSheet.Rows(r)(SheetCount.Calenderstart + My.Settings.TimeSheetDays) = total
            Next
        Catch ex As Exception
            MsgBox("SetTotals" + ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Appends the fetched assignments as a three-level tree and refills the Projects filter list.
    ''' Tasks are taken in ProjectName order so each project's tasks follow a single project row;
    ''' summary and milestone tasks are skipped. Each task gives an Hours row and, when overtime is
    ''' shown, an Overtime row directly below it, which C1TimeSheet_AfterEdit depends on when it
    ''' reads row + 1 or row - 1. Redraw is off while rows are added.
    ''' </summary>
    Private Sub FetchData(ByVal data As DataTable, ByVal dataHours As DataTable)
        Try
            Dim sorted() As DataRow = data.Select("", "ProjectName")
            Projects.Items.Clear()
            ' Index 0 stands for no filter; search shows every row when it is selected.
            Projects.Items.Add("Select...")
            Dim itemText As String = ""
            C1TimeSheet.Redraw = False
            ' VB sizes these arrays to Cols.Count + 1 elements, one more than the grid has
            ' columns.
            Dim newrow(C1TimeSheet.Cols.Count) As Object, ovtrow(C1TimeSheet.Cols.Count) As Object
            ' This becomes grid row 1, the All Projects row that SetTotals, setHourColor and
            ' OwnerDrawCell handle by index.
            newrow(SheetCount.TaskName) = "All Projects"
            Dim projektrow As C1.Win.C1FlexGrid.Row = C1TimeSheet.AddItem(newrow)
            projektrow.IsNode = True : projektrow.Node.Level = 0
            projektrow.AllowEditing = False
            For Each dr As DataRow In sorted
                Dim itemCount As Integer
                For itemCount = 0 To C1TimeSheet.Cols.Count - 1
                    ' Both arrays are reused for every task, so they are blanked first; without
                    ' this a task would inherit day hours from the previous one.
                    newrow(itemCount) = "" : ovtrow(itemCount) = ""
                Next
                If dr.Item("TaskIsSummary") = "0" And dr.Item("TaskIsMilestone") = "0" Then
                    newrow(SheetCount.ProjectName) = dr.Item("ProjectName")
                    ovtrow(SheetCount.ProjectName) = dr.Item("ProjectName")
                    ' itemText holds the last project seen. Because rows are sorted by
                    ' ProjectName, a different name means a new project, and a level 1 row is
                    ' added from the same array with the name in both name columns.
                    If dr.Item("ProjectName") <> itemText Then
                        itemText = dr.Item("ProjectName")
                        newrow(SheetCount.TaskName) = itemText : ovtrow(SheetCount.TaskName) = itemText
                        Dim projektrow2 As C1.Win.C1FlexGrid.Row = C1TimeSheet.AddItem(newrow)
                        projektrow2.IsNode = True : projektrow2.Node.Level = 1
                        projektrow2.AllowEditing = False
                        projektrow2.StyleNew.BackColor = Color.Orange
                    End If
                    Dim itemnumber As Integer = Projects.FindStringExact(dr.Item("ProjectName"))
                    ' FindStringExact returns -1 when the name is absent, so each project appears
                    ' once in the filter list.
                    If itemnumber = -1 Then Projects.Items.Add(dr.Item("ProjectName"))
                    newrow(SheetCount.TaskName) = dr.Item("TaskName") : ovtrow(SheetCount.TaskName) = dr.Item("TaskName")
                    ' RemainingWork is divided by 60000 and rounded to 2 places: 480000 gives 8.
                    ' saveTimeSheet multiplies by 60000 to send it back.
                    ovtrow(SheetCount.Remaingwork) = Math.Round(CDbl(dr.Item("RemainingWork")) / 60000, 2)
                    newrow(SheetCount.Remaingwork) = Math.Round(CDbl(dr.Item("RemainingWork")) / 60000, 2)
                    ovtrow(SheetCount.Tracking) = dr.Item("CurrentTrackingMode")
                    newrow(SheetCount.Tracking) = dr.Item("CurrentTrackingMode")
                    Dim comments As String = dr.Item("Comments")
                    Dim updt As String = dr.Item("UpdateStatus")
                    newrow(SheetCount.taskupdated) = updt : ovtrow(SheetCount.taskupdated) = updt
                    Dim longdate As String = dr.Item("Start")
                    ' Start and Finish arrive as digit strings read as four year digits, two month
                    ' digits and two day digits; anything after the eighth character is ignored.
                    Dim year As Integer = CInt(longdate.Substring(0, 4)), m As Integer = longdate.Substring(4, 2), d As Integer = longdate.Substring(6, 2)
                    Dim fdate As Date = New Date(year, m, d)
                    newrow(SheetCount.Start) = fdate : ovtrow(SheetCount.Start) = fdate
                    longdate = dr.Item("Finish") : year = CInt(longdate.Substring(0, 4)) : m = longdate.Substring(4, 2) : d = longdate.Substring(6, 2)
                    fdate = New Date(year, m, d)
                    ' Type tells saveTimeSheet which timephased type to send: Hours rows go as 1
                    ' and Overtime rows as 2.
                    newrow(SheetCount.Finish) = fdate : ovtrow(SheetCount.Finish) = fdate : newrow(SheetCount.Type) = "Hours" : ovtrow(SheetCount.Type) = "Overtime"
                    Dim WUID As Long = CLng(CDbl(dr.Item("WUID")))
                    newrow(SheetCount.WUID) = WUID : ovtrow(SheetCount.WUID) = WUID
                    For day As Integer = 0 To My.Settings.TimeSheetDays - 1
                        Dim aktdate As Date = DateAdd(DateInterval.Day, day, GlobalData.FindFirstDay(DateTimePicker1.Value))
                        ' Builds a filter of the form Day='yyyyMMdd000000' and WUID=n, padding
                        ' month and day to two digits, for each day of the period starting at
                        ' GlobalData.FindFirstDay of the picker date.
                        Dim findString As String = "Day='" & aktdate.Year & IIf(aktdate.Month > 9, CStr(aktdate.Month), "0" & aktdate.Month) & IIf(aktdate.Day > 9, CStr(aktdate.Day), "0" & aktdate.Day) & "000000' and WUID=" & WUID
                        Dim dayRows() As DataRow = dataHours.Select(findString)
                        If dayRows.Length > 0 Then
                            For i As Integer = 0 To dayRows.Length - 1
                                ' Type 1 values go to the Hours row and type 2 to the Overtime
                                ' row, converted like RemainingWork: 450000 gives 7.5. Zero values
                                ' leave the cell empty.
                                If CInt(dayRows(i).Item("Type")) = 1 Then
                                    Dim hour As Double = Math.Round(CDbl(dayRows(i).Item("Value")) / 60000, 2)
                                    If hour > 0 Then newrow(day + SheetCount.Calenderstart) = hour
                                End If
                                If CInt(dayRows(i).Item("Type")) = 2 Then
                                    Dim hour As Double = Math.Round(CDbl(dayRows(i).Item("Value")) / 60000, 2)
                                    If hour > 0 Then ovtrow(day + SheetCount.Calenderstart) = hour
                                End If
                            Next
                        End If
                    Next
                    Dim r As C1.Win.C1FlexGrid.Row = C1TimeSheet.AddItem(newrow)
                    r.IsNode = True : r.Node.Level = 2
                    ' Tracking mode 2 shades the day cells dark gray; C1TimeSheet_AfterEdit
                    ' rejects day edits on such rows.
                    If CInt(dr.Item("CurrentTrackingMode")) = 2 Then
                        C1TimeSheet.GetCellRange(r.Index, SheetCount.Calenderstart, r.Index, SheetCount.Calenderstart + (My.Settings.TimeSheetDays - 1)).StyleNew.BackColor = Color.DarkGray
                    End If
                    If ovtTime.Checked Then
                        ' r now points at the Overtime row, so with overtime shown the note below
                        ' is attached to that row rather than the Hours row.
                        r = C1TimeSheet.AddItem(ovtrow)
                        r.IsNode = True : r.Node.Level = 2
                    End If

                    If comments.Length > 0 Then
                        C1TimeSheet(r.Index, SheetCount.Note) = comments
                        ' The comment text sits in the hidden Note column, which saveTimeSheet
                        ' sends back, and a CellNote built from it is kept as UserData of the
                        ' task-name cell.
                        Dim note As New CellNote(CStr(C1TimeSheet(r.Index, SheetCount.Note)), C1TimeSheet, r.Index)
                        Dim cellrange As CellRange = C1TimeSheet.GetCellRange(r.Index, SheetCount.TaskName)
                        cellrange.UserData = note

                    End If

                End If
            Next
            C1TimeSheet.Redraw = True
            Projects.SelectedIndex = 0
            C1TimeSheet.SetCellStyle(C1TimeSheet.Rows.Count - 1, C1TimeSheet.Cols.Count - 1, C1TimeSheet.Styles("Data"))
            C1TimeSheet.AutoSizeCol(SheetCount.ProjectName)
            ' Expands the tree down to level 2 so task rows are visible after loading.
            C1TimeSheet.Tree.Show(2)
        Catch ex As Exception
            MsgBox("FetchData" + ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' The first label shows GlobalData.FindFirstDay of the picker date and the second shows
    ''' TimeSheetDays - 1 days later, so a 7-day period spans the first day plus 6.
    ''' </summary>
    Private Sub setDate()
        Try


            Calenderdataleft.Text = GlobalData.FindFirstDay(DateTimePicker1.Value).ToShortDateString
            Calenderdatalright.Text = DateAdd(DateInterval.Day, My.Settings.TimeSheetDays - 1, GlobalData.FindFirstDay(DateTimePicker1.Value)).ToShortDateString
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The labels follow the picker at once, but the sheet reloads only when the value differs from
    ''' shownDate; when change puts the picker back on shownDate, this handler does not start
    ''' another change.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        setDate()
        If DateTimePicker1.Value <> shownDate Then change(0)
    End Sub

    ''' <summary>
    ''' Resets the grid to a header row and recreates the columns for the current period; later
    ''' methods address day columns as Calenderstart + offset, so this must run before FetchData.
    ''' The flag, note, WUID and tracking columns are hidden but hold values that the save code
    ''' reads.
    ''' </summary>
    Private Sub SetupGrid()
        Try
            Dim firstDate As Date = GlobalData.FindFirstDay(DateTimePicker1.Value)
            Dim column As Integer = 0 : With C1TimeSheet
                .SelectionMode = SelectionModeEnum.Cell
                .Clear(ClearFlags.All, 0, 0)
                ' The extra column after the days is the Total column; Rows.Count = 1 leaves only
                ' the header row for FetchData to append to.
                .Cols.Count = SheetCount.Calenderstart + My.Settings.TimeSheetDays + 1 : .Rows.Count = 1
                .Cols(SheetCount.WUID).Visible = False : .Cols(SheetCount.Tracking).Visible = False
                .Cols(SheetCount.TaskName).AllowEditing = False : .Cols(SheetCount.TaskName).AllowMerging = True : .Cols(SheetCount.Remaingwork).AllowEditing = True
                .Cols(SheetCount.Finish).AllowEditing = False
                .Cols(SheetCount.Start).AllowEditing = False : .Cols(SheetCount.Reserved).Visible = False : End With
            C1TimeSheet(0, SheetCount.ProjectName) = "Project Name" : C1TimeSheet(0, SheetCount.TaskName) = "Task Name" : C1TimeSheet(0, SheetCount.WUID) = "WUID"
            C1TimeSheet(0, SheetCount.Remaingwork) = "Remaning Work" : C1TimeSheet(0, SheetCount.Start) = "Start" : C1TimeSheet(0, SheetCount.Finish) = "Finish"
            C1TimeSheet(0, SheetCount.Type) = "Type" : C1TimeSheet(0, SheetCount.Reserved) = "Reserved"
            Dim w1 As Integer = 75
            C1TimeSheet.Cols(SheetCount.ProjectName).Width = 300 : C1TimeSheet.Cols(SheetCount.TaskName).Width = 300
            C1TimeSheet.Cols(SheetCount.Start).Width = 100 : C1TimeSheet.Cols(SheetCount.Finish).Width = w1
            'total hours
            C1TimeSheet.Cols(SheetCount.Remaingwork).Width = 100 : C1TimeSheet.Cols(SheetCount.Remaingwork).StyleNew.TextAlign = TextAlignEnum.CenterCenter
            'type, overtime
            C1TimeSheet.Cols(SheetCount.Type).Width = w1
            Dim hollidays As String = My.Settings.Hollidays
            ' Each day column is editable, yellow and 55 wide, and its header reads
            ' GlobalData.getDay of the weekday, a dash and the day of the month.
            For column = 0 To My.Settings.TimeSheetDays - 1
                C1TimeSheet.Cols(column + SheetCount.Calenderstart).AllowEditing = True : C1TimeSheet.Cols(column + SheetCount.Calenderstart).StyleNew.BackColor = Drawing.Color.FromArgb(255, 255, 128)
                Dim aktdate As Date = DateAdd(DateInterval.Day, column, firstDate)
                ' DatePart with the default first day of week gives Sunday 1 through Saturday 7.
                Dim dayofweek As Long = DatePart(DateInterval.Weekday, aktdate) ' 2 monday
                ' Hollidays is searched for the weekday number followed by a comma; a setting of
                ' "1,7," gives Sundays and Saturdays a light gray background.
                If hollidays.IndexOf(CStr(dayofweek) & ",") > -1 Then
                    C1TimeSheet.Cols(column + SheetCount.Calenderstart).Style.BackColor = Drawing.Color.FromArgb(224, 224, 224)
                End If
                C1TimeSheet.Cols(column + SheetCount.Calenderstart).Width = 55 : C1TimeSheet.Cols(column + SheetCount.Calenderstart).StyleNew.TextAlign = TextAlignEnum.CenterCenter
                C1TimeSheet(0, column + SheetCount.Calenderstart) = GlobalData.getDay(dayofweek) & "-" & DatePart(DateInterval.Day, aktdate)
            Next
            C1TimeSheet(0, SheetCount.Hourschaned) = "Changed" : C1TimeSheet(0, SheetCount.Remainingchaned) = "REM" : C1TimeSheet(0, SheetCount.Summary) = "Sum" : C1TimeSheet(0, SheetCount.Milestone) = "Milestone"
            C1TimeSheet(0, SheetCount.taskupdated) = "Update" : C1TimeSheet(0, SheetCount.Note) = "Note"
            C1TimeSheet(0, SheetCount.Calenderstart + My.Settings.TimeSheetDays) = "Total"
            C1TimeSheet.Cols(SheetCount.Calenderstart + My.Settings.TimeSheetDays).StyleNew.TextAlign = TextAlignEnum.CenterCenter
            C1TimeSheet.Cols(SheetCount.Milestone).Visible = False : C1TimeSheet.Cols(SheetCount.Hourschaned).Visible = False : C1TimeSheet.Cols(SheetCount.Remainingchaned).Visible = False
            C1TimeSheet.Cols(SheetCount.Summary).Visible = False : C1TimeSheet.Cols(SheetCount.taskupdated).Visible = False : C1TimeSheet.Cols(SheetCount.Note).Visible = False

            ' Owner draw makes the grid raise OwnerDrawCell, which picks among the styles added
            ' below by row level and column.
            C1TimeSheet.DrawMode = DrawModeEnum.OwnerDraw
            Dim st As C1.Win.C1FlexGrid.CellStyle = C1TimeSheet.Styles.Add("Remaining")
            st.ForeColor = Drawing.Color.Tomato
            Dim stTot As C1.Win.C1FlexGrid.CellStyle = C1TimeSheet.Styles.Add("Total")
            stTot.Font = New Font(Me.C1TimeSheet.Font, FontStyle.Bold)
            Dim stHead As C1.Win.C1FlexGrid.CellStyle = C1TimeSheet.Styles.Add("Head")
            stHead.Font = New Font(C1TimeSheet.Font, FontStyle.Bold)
            Dim stProject As C1.Win.C1FlexGrid.CellStyle = C1TimeSheet.Styles.Add("Project")
            stProject.Font = New Font(C1TimeSheet.Font, FontStyle.Bold) : stProject.BackColor = Color.Orange
            Dim stTask As C1.Win.C1FlexGrid.CellStyle = C1TimeSheet.Styles.Add("Task")
            stTask.Font = New Font(C1TimeSheet.Font, FontStyle.Italic)
            Dim stHour As C1.Win.C1FlexGrid.CellStyle = C1TimeSheet.Styles.Add("Hours")
            stHour.Font = New Font(C1TimeSheet.Font, FontStyle.Italic)
            With C1TimeSheet : .AutoResize = True : .Redraw = True : End With
        Catch ex As Exception
            MsgBox("SetupGrid" + ex.Message)
        End Try


    End Sub


    ''' <summary>
    ''' Sends one assignment per call. It sends either remaining work (remaining True) or the
    ''' non-empty day cells of this row as timephased data. Returns True when the server saved it.
    ''' </summary>
    Private Function saveTimeSheet(ByVal wrow As Integer, Optional ByVal remaining As Boolean = False) As Boolean
        ' Starts as False, so every early exit or caught exception reports a failed save and
        ' saveNow keeps the row's flag.
        saveTimeSheet = False
        Try
            Dim request As String = "<Request>" & _
        "<AssignmentsSave>" & _
           "<Assignments>"

            request += "<Assignment>"
            request += "<WUID>" & C1TimeSheet(wrow, SheetCount.WUID) & "</WUID>"
            ' A non-empty Note is wrapped in CDATA so its text is not parsed as XML markup.
            If CStr(C1TimeSheet(wrow, SheetCount.Note)).Length > 0 Then request += "<Comments><![CDATA[" & C1TimeSheet(wrow, SheetCount.Note) & "]]></Comments>"
            Dim thehour As Integer = 0
            If remaining Then
                ' Hours go back multiplied by 60000, the inverse of FetchData's conversion: 2.5
                ' becomes 150000.
                thehour = CDbl(C1TimeSheet(wrow, SheetCount.Remaingwork)) * 60000
                request = request & "<RemainingWork>" & thehour & "</RemainingWork>"
            Else
                Dim assignmentType As String = "1"
                ' Rows whose column 6 is not "Hours" are overtime rows and are sent as type 2.
                ' With overtime off, every row is a Hours row and is sent as type 1.
                If Not C1TimeSheet(wrow, SheetCount.Type).ToString.Equals("Hours") Then assignmentType = "2"

                request += "<TimephasedDataSegments>"
                ' The period comes from shownDate, not the picker, because ValueChanged has
                ' already moved the picker to the new date when change asks to save the old
                ' period.
                Dim firstDate As Date = GlobalData.FindFirstDay(shownDate)
                For day As Integer = 0 To My.Settings.TimeSheetDays - 1
                    ' Empty day cells produce no TimephasedData element.
                    If Not CStr(C1TimeSheet(wrow, SheetCount.Calenderstart + day)) = "" Then
                        request += "<TimephasedData>" & _
                        "<Type>" & assignmentType & "</Type>" & _
                        "<WUID>" & C1TimeSheet(wrow, SheetCount.WUID) & "</WUID>"
                        Dim aktdate As Date = DateAdd(DateInterval.Day, day, firstDate)
                        ' Each Day value is GlobalData.getMSPDay of the date followed by 000000,
                        ' the same time part FetchData puts in its filter.
                        request = request & "<Day>" & GlobalData.getMSPDay(aktdate) & "000000</Day>"
                        thehour = CDbl(C1TimeSheet(wrow, SheetCount.Calenderstart + day)) * 60000
                        request = request & "<Value>" & thehour & "</Value>"
                        request += "</TimephasedData>"
                    End If
                Next
                request += "</TimephasedDataSegments>"
            End If

            request += "<UpdateProjectManager>1</UpdateProjectManager>"
            request += "</Assignment>"
            request += "</Assignments>" & _
           "</AssignmentsSave>" & _
           "</Request>"


            ' The raw response replaces request. The text ERROR opens the PDSSetting dialog and
            ' the function returns False.
            request = GlobalData.ExecutePds(request)
            If request.Equals("ERROR") Then
                MsgBox("Could not access Projecterver due to missing or incorrect access information.")
                Dim settings As New PDSSetting
                settings.ShowDialog()
                Exit Function
            End If

            Dim xml As New Xml.XmlDocument()
            ' With no resolver, LoadXml does not fetch external DTDs or entities referenced by the
            ' response.
            xml.XmlResolver = Nothing
            xml.LoadXml(request)
            Dim status As String = xml. _
                                SelectSingleNode("//STATUS").InnerText()
            Dim hresult As String = xml. _
                                SelectSingleNode("//HRESULT").InnerText()
            ' Success needs both STATUS and HRESULT to be 0. A missing element makes
            ' SelectSingleNode return Nothing, InnerText then throws, and the catch shows the
            ' message and returns False.
            If status.Equals("0") And hresult.Equals("0") Then
                setHourColor()
                saveTimeSheet = True
            Else
                'If changes are pending on the task project sends then.
                'Value="106" And Type="StatusManagerUpdatesPending"
                MsgBox("PDS Error number:" & status)
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Keeps the split container sized to the form minus fixed margins of 25 in width and 120 in
    ''' height.
    ''' </summary>
    Private Sub TimeSheet_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try


            SplitContainer1.Width = Me.Width - 25
            SplitContainer1.Height = Me.Height - 120
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Column 9 marks a changed remaining work value and column 8 changed day hours, so a row with
    ''' both flags is sent twice. A flag is cleared when its save succeeds, and the function returns
    ''' True when no change is left unsaved.
    ''' </summary>
    Private Function saveNow(Optional ByVal changed As Boolean = True) As Boolean
        ' Each flagged row is sent on its own, remaining work before day hours. AndAlso skips the
        ' save when the flag is not X, and a flag is cleared only when saveTimeSheet returns True.
        saveNow = True
        Try
            For r As Integer = 1 To C1TimeSheet.Rows.Count - 1
                If C1TimeSheet.Item(r, SheetCount.Remainingchaned) = "X" AndAlso saveTimeSheet(r, True) Then C1TimeSheet.Item(r, SheetCount.Remainingchaned) = ""
                If C1TimeSheet.Item(r, SheetCount.Hourschaned) = "X" AndAlso saveTimeSheet(r) Then C1TimeSheet.Item(r, SheetCount.Hourschaned) = ""
            Next
            ' The result is recomputed from the flags, so a single failed row makes it False.
            saveNow = Not isChanged()
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' number is a day offset, and 0 just reloads. Setting DateTimePicker1.Value raises
    ''' ValueChanged, which calls change(0). That reloads the sheet, and the reload below runs again
    ''' after it. Cancel, or a save that fails, keeps the sheet and puts the picker back on its date.
    ''' </summary>
    Private Sub change(ByVal number As Integer)
        ' save stays True when the answer is No, so No drops the edits when the sheet reloads.
        Dim save As Boolean = True
        Try
            If isChanged() Then
                Dim answer As MsgBoxResult = MsgBox("Timesheet Changed. Do you want to save the changes to project server 2003 ?", vbYesNoCancel, "Save")
                If answer = vbYes Then save = saveNow() Else If answer = vbCancel Then save = False
            End If
            If save Then
                ' A nonzero offset moves the picker, which raises ValueChanged and its own
                ' change(0), as the summary describes.
                If number > 0 Or number < 0 Then DateTimePicker1.Value = DateAdd(DateInterval.Day, number, DateTimePicker1.Value)
                reloadSheet(autoread.Checked)
            Else
                ' Restoring shownDate does not reload, because ValueChanged compares against it.
                DateTimePicker1.Value = shownDate
            End If
            setHourColor()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Next period: moves the picker forward by TimeSheetDays, 7 days for a weekly sheet.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        change(My.Settings.TimeSheetDays)
    End Sub

    ''' <summary>
    ''' Previous period: the same move backwards.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Try
            change(0 - My.Settings.TimeSheetDays)
        Catch ex As Exception

        End Try

    End Sub



    ''' <summary>
    ''' Rows are rebuilt because FetchData adds Overtime rows only while ovtTime is checked. Only
    ''' Yes or No is offered here, and No drops unsaved edits in the reload.
    ''' </summary>
    Private Sub ovtTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ovtTime.CheckedChanged
        If isChanged() AndAlso MsgBox("Timesheet Changed. Do you want to save the changes to project server 2003 ?", vbYesNo, "Save") = vbYes Then saveNow()
        My.Settings.sheetovertime = ovtTime.Checked
        My.Settings.Save()
        reloadSheet(autoread.Checked)
        C1TimeSheet.Cols(SheetCount.Type).Visible = ovtTime.Checked
    End Sub

    ''' <summary>
    ''' Changed day hours (column 8) and changed remaining work (column 9) both count.
    ''' </summary>
    Private Function isChanged() As Boolean
        ' Stops at the first row with either flag; a grid with only the header row gives False.
        isChanged = False
        Try
            For r As Integer = 1 To C1TimeSheet.Rows.Count - 1
                If C1TimeSheet(r, SheetCount.Hourschaned) = "X" Or C1TimeSheet(r, SheetCount.Remainingchaned) = "X" Then isChanged = True : Exit For
            Next
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Checks run in order: tracking mode, numeric value, then the 24-hour limit. Each rejection
    ''' clears the cell and sets no flag. The tracking check covers the day columns and also the
    ''' Total column.
    ''' </summary>
    Private Sub C1TimeSheet_AfterEdit(ByVal sender As Object, ByVal e As RowColEventArgs) Handles C1TimeSheet.AfterEdit
        Try
            If e.Col >= SheetCount.Calenderstart And e.Col <= SheetCount.Calenderstart + My.Settings.TimeSheetDays And C1TimeSheet(e.Row, SheetCount.Tracking) = "2" Then
                MsgBox("The tracking method for this project is sat for for Remaining Work Only, I.E. You can only change the remaining hours not the timephased hours." & vbCrLf & _
                       "Ask your administrator/Projectleader to change the tracking method to hours in Menu (Admin->Customize Project Web Access "" Second or Third line"") in the Project web access" & vbCrLf & _
                       " (The existing project tracking method can not be changed when once it has been assigned to a tracking method.)", MsgBoxStyle.Exclamation, "Changing remaining is just allowed")
                C1TimeSheet.Item(e.Row, e.Col) = ""
                Exit Sub
            End If
            ' IsNumeric is False for an emptied cell, so deleting a value also leaves it empty
            ' without setting a flag.
            If Not IsNumeric(C1TimeSheet.Item(e.Row, e.Col)) Then
                MsgBox("Must be numeric", MsgBoxStyle.Critical) : C1TimeSheet.Item(e.Row, e.Col) = ""
                Exit Sub
            End If

            ' A remaining work edit sets only the column 9 flag.
            If e.Col = SheetCount.Remaingwork Then
                C1TimeSheet.Item(e.Row, SheetCount.Remainingchaned) = "X"
            Else
                Dim hour As Double = CDbl(C1TimeSheet.Item(e.Row, e.Col))
                If ovtTime.Checked Then
                    If C1TimeSheet.Item(e.Row, SheetCount.Type).ToString.Equals("Hours") Then
                        ' With overtime on, the limit applies to the day's Hours and Overtime rows
                        ' together, read from the neighbour row that FetchData placed directly
                        ' below or above: 8 hours plus 17 overtime is 25, and the edit is cleared.
                        hour = C1TimeSheet.Item(e.Row, e.Col) + CDbl(IIf(CStr(C1TimeSheet.Item(e.Row + 1, e.Col)) = "", 0, C1TimeSheet.Item(e.Row + 1, e.Col)))
                    Else
                        hour = C1TimeSheet.Item(e.Row, e.Col) + CDbl(IIf(CStr(C1TimeSheet.Item(e.Row - 1, e.Col)) = "", 0, C1TimeSheet.Item(e.Row - 1, e.Col)))
                    End If
                End If

                If hour > 24 Then
                    C1TimeSheet.Item(e.Row, e.Col) = ""
                    MsgBox("Hours can not exeed 24 hours")
                    Exit Sub
                End If
                ' Only the edited row is flagged, so an Hours row and its Overtime row are saved
                ' separately, each with its own type.
                C1TimeSheet.Item(e.Row, SheetCount.Hourschaned) = "X"
            End If
            ' Totals are rebuilt after each accepted edit.
            SetTotals()

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Filters rows from 2 on, so row 1 stays visible. With project True, a row is visible when its
    ''' ProjectName matches the selected project ignoring case, or when Select... is chosen; project
    ''' rows carry the name too, so they stay with their tasks. With project False, rows whose task
    ''' name contains the search text are shown, task-level rows that do not are hidden, and other
    ''' rows keep their state; an empty text matches every row.
    ''' </summary>
    Private Sub search(ByVal project As Boolean)
        Try
            For count As Integer = 2 To C1TimeSheet.Rows.Count - 1
                Dim projectName As String = IIf(Projects.SelectedIndex = 0, "", Projects.SelectedItem)
                Dim findThis As String = searchtxt.Text
                Dim p As String = C1TimeSheet.Item(count, SheetCount.ProjectName)
                Dim t As String = C1TimeSheet.Item(count, SheetCount.TaskName)
                If project Then
                    C1TimeSheet.Rows(count).Visible = False
                    If projectName.ToLower.Equals(p.ToLower) Then C1TimeSheet.Rows(count).Visible = True
                    If projectName.Equals("") Then C1TimeSheet.Rows(count).Visible = True
                Else
                    If t.ToLower.IndexOf(findThis.ToLower) > -1 Then
                        C1TimeSheet.Rows(count).Visible = True
                    Else
                        If C1TimeSheet.Rows(count).Node.Level = 2 Then C1TimeSheet.Rows(count).Visible = False
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Projects_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Projects.SelectedIndexChanged
        ' Before loading has finished, the SelectedIndex that FetchData sets does nothing here.
        If loaded Then search(True) : SetTotals()
    End Sub


    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        search(False) : SetTotals()
    End Sub

    Private Sub print_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Print.Click
        Try

            C1TimeSheet.PrintGrid("Print Setup", C1.Win.C1FlexGrid.PrintGridFlags.ShowPageSetupDialog)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub imgsaveme_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgsaveme.Click
        ' The sheet reloads and the confirmation shows only when every flagged row was saved;
        ' otherwise the failed rows keep their X flags.
        If saveNow() Then change(0) : MsgBox("All Hours are saved...")
    End Sub

    Private Sub help_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help.CheckedChanged
        RichTextBox1.Visible = Help.Checked : RichTextBox1.ReadOnly = True
        ' The help file is read from the application folder each time the box is toggled, whether
        ' it is shown or hidden.
        RichTextBox1.LoadFile(Application.StartupPath & "\HelpFile.doc")
    End Sub

    Private Sub Preview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preview.Click
        Try
            ' Shows the page setup dialog first, then the preview.
            C1TimeSheet.PrintGrid("Adept TimeSheet", C1.Win.C1FlexGrid.PrintGridFlags.ShowPageSetupDialog) : C1TimeSheet.PrintGrid("Adept TimeSheet", C1.Win.C1FlexGrid.PrintGridFlags.ShowPreviewDialog)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Styles are picked per cell: the header row gets Head; task-level rows get Remaining, Task or
    ''' Total, and only in those three columns; project rows get Project. Row 1 keeps the styles
    ''' setHourColor gave it.
    ''' </summary>
    Private Sub C1TimeSheet_OwnerDrawCell(ByVal sender As Object, ByVal e As OwnerDrawCellEventArgs) Handles C1TimeSheet.OwnerDrawCell
        Try


            Dim st As C1.Win.C1FlexGrid.CellStyle = Nothing : With e
                If .Row = 0 Then
                    st = C1TimeSheet.Styles("Head")
                ElseIf C1TimeSheet.Rows(.Row).Node.Level = 2 Then
                    Select Case .Col
                        Case SheetCount.Remaingwork : st = C1TimeSheet.Styles("Remaining")
                        Case SheetCount.TaskName : st = C1TimeSheet.Styles("Task")
                        Case (SheetCount.Calenderstart + My.Settings.TimeSheetDays) : st = C1TimeSheet.Styles("Total")
                    End Select
                Else
                    If .Row <> 1 Then st = C1TimeSheet.Styles("Project")
                End If
                If Not st Is Nothing Then .Style = st
            End With
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Saves the Automatic read choice; the manual read button is shown only while it is off.
    ''' </summary>
    Private Sub autoread_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles autoread.CheckedChanged
        Try

            My.Settings.AutoTimeSheetRead = autoread.Checked
            btAutoRead.Visible = Not autoread.Checked
            My.Settings.Save()
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Reads from the server regardless of the Automatic read setting.
    ''' </summary>
    Private Sub btAutoRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAutoRead.Click
        reloadSheet(True)
    End Sub


    ''' <summary>
    ''' Changing the period always reads from the server, whatever Automatic read is set to. Unsaved
    ''' changes are offered for saving first.
    ''' </summary>
    Private Sub dayperiod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dayperiod.SelectedIndexChanged
        Try
            If isChanged() AndAlso MsgBox("Timesheet Changed. Do you want to save the changes to project server 2003 ?", vbYesNo, "Save") = vbYes Then saveNow()
            ' The selected item becomes the new day count used by every later column calculation.
            My.Settings.TimeSheetDays = dayperiod.SelectedItem
            My.Settings.Save()
            setDate()
            reloadSheet(True)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Collaps_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Collaps.CheckedChanged
        ' TimeSheet_Load sets Collaps.Checked before loaded is True, so that change is not saved
        ' back.
        If Not loaded Then Exit Sub

        My.Settings.TimeSheetCollapsed = Collaps.Checked
        My.Settings.Save()
        ' setHourColor applies the collapsed state to every project row.
        setHourColor()
    End Sub
End Class
