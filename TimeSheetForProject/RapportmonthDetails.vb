' Builds a detailed time report for a chosen date range, optionally limited to one project. On
' load, the form picks one of two XML report layouts depending on the overtime setting and widens
' the date pickers to whole months. It then loads assignment data and fills the project list
' without showing a report. The View button reloads the data and shows it. FetchData turns task
' rows and their hour rows into rows of the shared myHours table, and ShowReport binds the report
' to that table, so FetchData must run first.
Imports C1.Win.C1Report
Imports System.Xml

Public Class RapportmonthDetails

    Dim rDef As New XmlDocument
    Dim myHours As Hours

    Private Sub Rapportmonth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If My.Settings.sheetovertime = False Then
                rDef.Load(Application.StartupPath + "\ReportTopDetailsNoovt.xml")
            Else
                rDef.Load(Application.StartupPath + "\ReportTopDetails.xml")
            End If
            Dim offset As Long
            'Set Start to first day of the month
            Dim argDate As Date = DateTimePickerStart.Value
            ' Moving back by the day-of-month minus one lands on the 1st; for the 17th, offset is
            ' 16.
            offset = DatePart(DateInterval.Day, argDate) - 1
            DateTimePickerStart.Value = DateAdd(DateInterval.Day, -offset, argDate)

            'Set Finish to last day of the month
            argDate = DateTimePickerFinish.Value
            ' Adding a month and then subtracting the new day-of-month gives the last day of the
            ' original month, e.g. the 15th of a 30-day month goes to the 15th of the next month,
            ' minus 15 days.
            argDate = DateAdd(DateInterval.Month, +1, argDate)
            offset = DatePart(DateInterval.Day, argDate)
            DateTimePickerFinish.Value = DateAdd(DateInterval.Day, -offset, argDate)

            reloadSheet(False)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Public Sub fillPrjects(ByVal data As DataTable)
        Try
            ' Index 0 means no filter; FetchData only filters when SelectedIndex is above 0.
            Projects.Items.Add("All Projects")
            Dim rows as DataRow()=data.Select("TaskIsSummary=0 and TaskIsMilestone=0","ProjectName")
            For Each dr As DataRow In rows
                ' The rows are sorted by project name, and FindStringExact skips names already
                ' listed, so each project appears once.
                If (Projects.FindStringExact(dr("ProjectName"))<0) Then
                    Projects.Items.Add(dr("ProjectName"))
                End If
            Next
            Projects.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub FetchData(ByVal data As DataTable, ByVal dataHours As DataTable)
        Try
            myHours = New Hours
            Dim filter As String = ""
            If Projects.SelectedIndex > 0 Then
                ' Doubling single quotes keeps names containing apostrophes valid inside the
                ' Select filter expression.
                filter = "ProjectName='" & Replace(CStr(Projects.SelectedItem), "'", "''") & "'"
            End If
            Dim rows As DataRow() = data.Select(filter, "ProjectName")
            Dim I As Integer = 0
            For Each dr As DataRow In rows
                Dim mode As Integer = CInt(dr("CurrentTrackingMode"))
                If mode = 1 And dr("TaskIsSummary") = "0" And dr("TaskIsMilestone") = "0" Then
                    Dim WUID As Long = CDbl(dr("WUID"))
                    Dim ActualHoursTotal As Double = 0
                    ' These are the hour rows that belong to the current task's WUID.
                    Dim rowsForHours As DataRow() = dataHours.Select("WUID=" + CStr(WUID))
                    ' rowHour carries across iterations of the inner loop, so a Type 2 value is
                    ' written onto the most recent Type 0 or Type 1 row for this task.
                    Dim rowHour As Hours.PWAHoursRow
                    For j As Integer = 0 To rowsForHours.Length - 1
                        Dim mr As Hours.PWAHoursRow = myHours.PWAHours.NewPWAHoursRow()
                        I = I + 1
                        mr.ID = I
                        'Start and end dates for the query
                        mr.Start = DateTimePickerStart.Value.ToShortDateString + " / " + DateTimePickerFinish.Value.ToShortDateString
                        mr.ProjectName = dr("ProjectName")
                        mr.ResourceName = dr("ResourceName")
                        mr.TaskName = dr("TaskName")
                        mr.PercentWorkComplete = dr("PercentWorkComplete")

                        Dim str As String = rowsForHours(j)("Day")
                        ' The first eight characters are read as four year digits, two month
                        ' digits and two day digits.
                        str = str.Substring(0, 8)
                        Dim dt As New Date(str.Substring(0, 4), str.Substring(4, 2), str.Substring(6, 2))
                        Dim ActualHours As Double = 0
                        If CInt(rowsForHours(j)("Type")) = 0 Then
                            rowHour = mr
                        ElseIf CInt(rowsForHours(j)("Type")) = 1 Then
                            ' The stored value is divided by 60000, so 480000 becomes 8 hours.
                            Dim value As Double = CDbl(rowsForHours(j)("Value")) / 6E+4
                            If value > 0 Then
                                ActualHours = value
                                mr.ActualHours = value
                                mr.WorkDate = dt
                            End If
                            rowHour = mr
                        ElseIf CInt(rowsForHours(j)("Type")) = 2 And My.Settings.sheetovertime Then
                            Dim value As Double = CDbl(rowsForHours(j)("Value")) / 6E+4
                            If value > 0 Then
                                ActualHours = value
                                rowHour.OvtActualHours = value
                            End If
                        End If
                        ' Type 0 rows and rows whose value is not positive end up with an
                        ' ActualWork of zero.
                        mr.ActualWork = ActualHours


                        'Put data only where Actual work and where data is between Start and Finish
                        If ActualHours > 0 And CInt(rowsForHours(j)("Type")) = 1 And DateDiff(DateInterval.Day, DateTimePickerStart.Value, dt) >= 0 And DateDiff(DateInterval.Day, DateTimePickerFinish.Value, dt) <= 0 Then
                            myHours.PWAHours.AddPWAHoursRow(mr)
                        End If
                    Next
                End If
            Next
            ' Marks every added row as unchanged before the table is bound to the report.
            myHours.PWAHours.AcceptChanges()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub reloadSheet(Optional ByVal showrapport As Boolean = True)

        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Text = "Detailed Time Report for " + My.Settings.ProjectUserName
            ' Counts days inclusively: from the 1st to the 31st gives 30 + 1 = 31.
            Dim Durationdisp As Integer = DateDiff(DateInterval.Day, DateTimePickerStart.Value, DateTimePickerFinish.Value) + 1
            Dim ds As DataSet = GlobalData.LoadAssignmentFromPds(DateTimePickerStart.Value, Durationdisp, True, True)
            ' With no assignment rows, the jump to endsub skips processing but still restores the
            ' cursor.
            If ds.Tables(0).Select().Length = 0 Then
                MsgBox("There are no data to show, please select different period.", MsgBoxStyle.Exclamation)
                GoTo endsub
            End If
            If Not IsNothing(ds) Then
                ' Table 0 holds the assignments and table 2 holds their hour entries.
                FetchData(ds.Tables(0), ds.Tables(2))
                If showrapport Then
                    ShowReport(ds.Tables(0))
                Else
                    ' The first load only fills the project list. Any exception in this block is
                    ' swallowed without a message.
                    fillPrjects(ds.Tables(0))
                End If
            End If
        Catch ex As Exception
        End Try
endsub:

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub ShowReport(ByVal data As DataTable)
        Try
            ' The report layout is the inner XML of the Reports node in the file loaded at
            ' startup.
            C1Report1.ReportDefinition = rDef.SelectSingleNode("//Reports").InnerXml

            ' The report reads myHours, which FetchData has just rebuilt.
            C1Report1.DataSource.Recordset = myHours.PWAHours
            Dim s As String
            For i As Integer = 0 To C1Report1.Groups.Count - 1
                Dim gr As Group = C1Report1.Groups(i)
                s = gr.Name
            Next
            C1PrintPreviewControl1.Document = C1Report1.Document
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub View_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles View.Click
        ' The View button calls reloadSheet with showrapport left at True, so the report is
        ' displayed.
        reloadSheet()
    End Sub

End Class
