' Builds a monthly time report from assignment data and shows it in a report preview. On load, the
' form reads a report layout from ReportTop.xml and moves the start and finish pickers to the
' first and last day of their months. It then loads assignments for that range and fills the
' project list. reloadSheet fetches data through GlobalData.LoadAssignmentFromPds, FetchData
' rebuilds the shared myHours table from tables 0 and 2, and ShowReport binds that table to the
' report. FetchData replaces myHours on each call, so ShowReport must run after it.
Imports System.Xml
Public Class Rapportmonth
    Dim rDef As New XmlDocument
   
    Dim myHours As New Hours
    Private Sub Rapportmonth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rDef.Load(Application.StartupPath & "\ReportTop.xml")
            ' param is the day of the month minus one; for 17 March it is 16, and subtracting 16
            ' days gives 1 March.
            Dim param As Long = DatePart(DateInterval.Day, Me.DateTimePickerStart.Value) - 1
            DateTimePickerStart.Value = (DateAdd(DateInterval.Day, -param, DateTimePickerStart.Value))
            Dim enddate As Date = Me.DateTimePickerFinish.Value
            ' Adding a month and then subtracting the new date's day number lands on the last day
            ' of the original month: 20 Feb becomes 20 Mar, and minus 20 days gives the last day
            ' of February.
            enddate = DateAdd(DateInterval.Month, 1, enddate)
            param = DatePart(DateInterval.Day, enddate)
            DateTimePickerFinish.Value = (DateAdd(DateInterval.Day, -param, enddate))
            ' False fills the project list instead of showing the report.
            reloadSheet(False)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

#Region "Build myHours"
    Private Sub FetchData(ByVal data As DataTable, ByVal dataHours As DataTable)
        Try
            Dim querystring As String
            Dim rows() As DataRow
            Dim mode As Integer
            Dim currentrow As DataRow


            querystring = ""
            ' Index 0 is "All Projects", so an empty filter selects every row; single quotes are
            ' doubled for the Select filter syntax.
            If Projects.SelectedIndex > 0 Then
                querystring = "ProjectName='" & CStr(Me.Projects.SelectedItem).Replace("'", "''") & "'"
            End If

            rows = data.Select(querystring, "ProjectName")
            myHours = New Hours
            Dim rowid As Integer = 0
            For Each currentrow In rows
                mode = currentrow("CurrentTrackingMode")
                ' Only tracking mode 1 rows that are neither summaries nor milestones become
                ' report rows; IDs can skip numbers because rows with no total are dropped below.
                If mode = 1 And currentrow("TaskIsSummary") = "0" And currentrow("TaskIsMilestone") = "0" Then
                    rowid = rowid + 1
                    Dim hourRowAct As Hours.PWAHoursRow = myHours.PWAHours.NewPWAHoursRow
                    hourRowAct.ID = rowid

                    ' Start holds the period as text, not a single date.
                    hourRowAct.Start = DateTimePickerStart.Value.ToShortDateString & " / " & DateTimePickerFinish.Value.ToShortDateString
                    hourRowAct.ProjectName = currentrow("ProjectName")
                    hourRowAct.ResourceName = currentrow("ResourceName")

                    hourRowAct.TaskName = currentrow("TaskName")


                    hourRowAct.PercentWorkComplete = currentrow("PercentWorkComplete")
                    Dim WUID As Long = CDbl(currentrow("WUID"))
                    Dim Total As Double = 0
                    Dim query As String = "WUID=" & WUID
                    Dim rowsForHours() As DataRow = dataHours.Select(query)
                    For i As Integer = 0 To rowsForHours.Length - 1
                        Dim day As String = rowsForHours(i)("Day")
                        ' The first eight characters of Day are read as year, month and day.
                        day = day.Substring(0, 8)
                        Dim myDay As New Date(day.Substring(0, 4), day.Substring(4, 2), day.Substring(6, 2))
                        ' Type 1 values dated within start to finish, both ends included, add to
                        ' actual hours; a Value of 120000 becomes 2.
                        If CType(rowsForHours(i)("Type"), Integer) = 1 And DateDiff(DateInterval.Day, DateTimePickerStart.Value, myDay) >= 0 And DateDiff(DateInterval.Day, DateTimePickerFinish.Value, myDay) <= 0 Then
                            Dim hoursAct As Double = CType(rowsForHours(i)("Value"), Double) / 60000
                            If hoursAct > 0 Then
                                Total = Total + hoursAct
                                hourRowAct.ActualHours += hoursAct
                            End If
                        End If
                        ' Type 2 values count as overtime only when the sheetovertime setting is
                        ' on; both types add to Total.
                        If CType(rowsForHours(i)("Type"), Integer) = 2 And My.Settings.sheetovertime And DateDiff(DateInterval.Day, DateTimePickerStart.Value, myDay) >= 0 And DateDiff(DateInterval.Day, DateTimePickerFinish.Value, myDay) <= 0 Then
                            Dim hoursAct As Double = CType(rowsForHours(i)("Value"), Double) / 60000
                            If hoursAct > 0 Then
                                Total = Total + hoursAct
                                hourRowAct.OvtActualHours += hoursAct
                            End If

                        End If
                    Next
                    hourRowAct.ActualWork = Total
                    ' A task with no positive value in the period gets no row.
                    If Total > 0 Then
                        myHours.PWAHours.AddPWAHoursRow(hourRowAct)
                    End If
                    Total = 0
                End If


            Next

            myHours.PWAHours.AcceptChanges()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region
   Public Sub fillPrjects(ByVal data As DataTable)
        Try
            Projects.Items.Add("All Projects")
            ' Duplicate names are skipped through FindStringExact, so the sorted list holds each
            ' project once after "All Projects".
            Dim rows() As DataRow = data.Select("TaskIsSummary=0 and TaskIsMilestone=0", "ProjectName")
            For Each row As DataRow In rows
                If Projects.FindStringExact(row("ProjectName")) < 0 Then
                    Projects.Items.Add(row("ProjectName"))
                End If
            Next
            Projects.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub reloadSheet(Optional ByVal showrapport As Boolean = True)
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.Text = "Time Report for " & My.Settings.ProjectUserName
            ' The day count includes both ends: 1 to 31 March gives 30 + 1 = 31.
            Dim daysInMonth As Integer = DateDiff(DateInterval.Day, Me.DateTimePickerStart.Value, Me.DateTimePickerFinish.Value) + 1
            Dim dataset As DataSet = GlobalData.LoadAssignmentFromPds(Me.DateTimePickerStart.Value, daysInMonth, True, True)
            ' If no dataset comes back, myHours and the report stay as they were.
            If Not IsNothing(dataset) Then
                FetchData(dataset.Tables(0), dataset.Tables(2))
                If showrapport = True Then
                    ShowReport(dataset.Tables(0))
                Else
                    fillPrjects(dataset.Tables(0))
                End If
            End If
        Catch ex As Exception

        End Try
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ShowReport(ByVal data As DataTable)
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.C1Report1.ReportDefinition = rDef.SelectSingleNode("//Reports").InnerXml
            ' An empty myHours shows a message instead of a preview.
            If Me.myHours.PWAHours.Select.Length = 0 Then
                MsgBox("There are no data to show, please select different period.", MsgBoxStyle.Exclamation)
            Else
                Me.C1Report1.DataSource.Recordset = myHours.PWAHours
                Me.C1PrintPreviewControl1.Document = Me.C1Report1.Document
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Me.Cursor = Cursors.Default
    End Sub
    
    Private Sub View_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles View.Click
        reloadSheet()
    End Sub

End Class
