''' <summary>
''' Opens the program's other windows from the main menu, one handler per item. Each click creates a
''' new form, so repeated clicks give several independent copies, and no form is kept in a field.
''' The settings form opens as a modal dialog, while the other forms open modeless.
''' </summary>
Public Class MainWindow

    Private Sub TimeSheetMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeSheetMenu.Click
        Dim sheet As New TimeSheet
        ' The sheet is shown without an owner, so it stays open and usable alongside this window.
        sheet.Show()
    End Sub

    Private Sub GanttMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GanttMenu.Click
        Dim chart As New Gant
        chart.Show()
    End Sub

    Private Sub MonthReportMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthReportMenu.Click
        Dim report As New Rapportmonth
        report.Show()
    End Sub

    Private Sub DetailedReportMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailedReportMenu.Click
        Dim report As New RapportmonthDetails
        report.Show()
    End Sub

    Private Sub SettingsMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsMenu.Click
        Dim settings As New PDSSetting
        ' ShowDialog(Me) makes this window the dialog's owner and blocks it until the settings
        ' form closes.
        settings.ShowDialog(Me)
    End Sub

    Private Sub UpdateMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateMenu.Click
        GlobalData.CheckForUpdate(True)
    End Sub

    Private Sub NewsMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewsMenu.Click
        Dim page As New News
        page.Show()
    End Sub

    Private Sub NewVersionMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewVersionMenu.Click
        Dim page As New Newversion
        page.Show()
    End Sub

    Private Sub ExitMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitMenu.Click
        Me.Close()
    End Sub
End Class
