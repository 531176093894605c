Imports System.Windows.Forms
Imports TimeSheetForProject

Public Class StartTests

    <Fact>
    Public Sub ARefusedLicenceEndsTheProgramBeforeTheMainWindow()
        ' Activation is cleared in the program's settings and in LicenseManager's own, so start-up
        ' shows the licence splash.
        Settings.isActivated = False
        Settings.Expired = False
        Global.LicenseManager.My.MySettings.Default.isActivated = False
        Dim mainWindowOpened As Boolean = False
        Using dialogs As New Dialogs
            ' Closing the splash refuses the licence; the MainWindow handler only records whether
            ' that window opened and closes it.
            dialogs.OnForm("Splash", Sub(f) CType(f, Global.LicenseManager.Splash).CloseButton.PerformClick())
            dialogs.OnForm("MainWindow", Sub(f)
                                             mainWindowOpened = True
                                             f.Close()
                                         End Sub)
            ' Runs the whole start-up with no arguments and returns once the program ends.
            Global.TimeSheetForProject.My.MyProject.Application.Run(New String() {})
            Assert.Contains("Your trial of the software is over.", dialogs.Messages)
        End Using
        Assert.False(mainWindowOpened)
        ' The refusal also marks the licence as expired.
        Assert.True(Settings.Expired)
    End Sub

    <Fact>
    Public Sub EachMenuEntryOpensItsScreen()
        Using server As New StandInServer, dialogs As New Dialogs
            UseServer(server)
            Dim settingsOpened As Boolean = False
            dialogs.OnForm("PDSSetting", Sub(f)
                                             settingsOpened = True
                                             f.Close()
                                         End Sub)
            Dim main As New MainWindow
            main.Show()
            ' The Settings screen opened by SettingsMenu is closed by the handler above; the other
            ' screens stay open until the end.
            For Each item As ToolStripMenuItem In {main.TimeSheetMenu, main.GanttMenu, main.MonthReportMenu, main.DetailedReportMenu, main.NewsMenu, main.NewVersionMenu, main.SettingsMenu, main.UpdateMenu}
                item.PerformClick()
            Next
            For Each screen As String In {"TimeSheet", "Gant", "Rapportmonth", "RapportmonthDetails", "News", "Newversion"}
                ' Each screen is awaited by its form name, which is also the failure message.
                Assert.True(Dialogs.WaitFor(Function() Application.OpenForms(screen) IsNot Nothing), screen)
            Next
            Assert.True(settingsOpened)
            ' This message comes from the UpdateMenu click.
            Assert.Contains("Your software is UpToDate.", dialogs.Messages)
            main.ExitMenu.PerformClick()
            Assert.True(main.IsDisposed)
            ' ToArray copies the list first, since closing a form removes it from OpenForms while
            ' the loop runs.
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                f.Close()
            Next
        End Using
    End Sub
End Class
