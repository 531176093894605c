Imports System.IO
Imports TimeSheetForProject

''' <summary>
''' The stand-in servers as GlobalData and the Settings screen call them.
''' </summary>
Public Class ServerTests

    <Fact>
    Public Sub AssignmentsAreReadIntoTheTablesTheScreensUse()
        Using server As New StandInServer
            UseServer(server)
            ' Seven days from Monday 14 December; table 0 holds one row per assignment and table 2
            ' the hours.
            Dim data As DataSet = GlobalData.LoadAssignmentFromPds(#12/14/2026#, 7, True, True)
            Dim assignments As DataTable = data.Tables(0), hours As DataTable = data.Tables(2)
            Assert.Equal(9, assignments.Select("ResourceName='Anna Berg'").Length)
            Assert.Equal("Waiting for the design review on 15 December.", assignments.Select("WUID=1003")(0)("Comments"))
            ' One row of hours a day for each assignment, and the overtime of the 15th, 16th and 17th.
            Assert.Equal(9 * 7 + 3, hours.Rows.Count)
            ' Day is a yyyyMMddHHmmss key; sorting on Type as text puts the row of type "1" before
            ' type "2", one of the three extra rows counted above.
            Dim day() As DataRow = hours.Select("Day='20261215000000' and WUID=1005", "Type")
            Assert.Equal({"1", "2"}, day.Select(Function(r) CStr(r("Type"))).ToArray())
            Assert.Equal("120000", day(1)("Value"))
            ' The integrated logon signs in the server's default resource.
            Settings.ProjectTrusted = "True"
            ' With ProjectTrusted set and False as the last argument, the load still returns data.
            Assert.NotNull(GlobalData.LoadAssignmentFromPds(#12/14/2026#, 7, True, False))
        End Using
    End Sub

    <Fact>
    Public Sub SettingsConnectTestsTheLogonAndOkSavesTheCalendar()
        Using server As New StandInServer, dialogs As New Dialogs
            ' UseServer gets "wrong" and the first Connect fails; typing the password the server
            ' accepts into dbPassword makes the second one succeed.
            UseServer(server, "wrong")
            Dim screen As New PDSSetting
            screen.Show()
            screen.Button1.PerformClick()
            Assert.Contains(dialogs.Messages, Function(m) m.StartsWith("Microsoft Project Server logon failed."))
            Assert.Contains("Could not access Projecterver due to missing or incorrect access information.", dialogs.Messages)
            ' A failed Connect keeps the screen open for another try; a successful one disposes it
            ' and stores the password in Settings.
            Assert.False(screen.IsDisposed)
            screen.dbPassword.Text = "anna2003"
            screen.Button1.PerformClick()
            Assert.True(screen.IsDisposed)
            Assert.Equal("anna2003", Settings.ProjectPassword)

            ' A new screen, since the first one was disposed.
            screen = New PDSSetting
            screen.Show()
            screen.TabControl1.SelectedIndex = 1
            screen.firstday.SelectedIndex = 6
            screen.monday.Checked = True
            screen.dailyhours.Text = "eight"
            screen.btnOk.PerformClick()
            Assert.Contains("Daily hours must be a numeric field...", dialogs.Messages)
            ' After the rejected OK, Firstday is still Monday, so the pick of index 6 was not
            ' saved; the valid OK below stores it as Sunday.
            Assert.Equal(FirstDayOfWeek.Monday, Settings.Firstday)
            screen.dailyhours.Text = "8"
            screen.btnOk.PerformClick()
            Assert.Contains("Saved...", dialogs.Messages)
            Assert.Equal(FirstDayOfWeek.Sunday, Settings.Firstday)
            ' The holidays are stored as one string, each value followed by a comma.
            Assert.Equal("2,7,1,", Settings.Hollidays)
            Assert.Equal(8.0, Settings.dalyworkinghours)
            screen.Close()
        End Using
    End Sub

    <Fact>
    Public Sub CheckForUpdateAndTheInstallationReportUseTheVendorService()
        Using dialogs As New Dialogs
            Using server As New StandInServer
                UseServer(server)
                ' Messages pile up across the three checks, so the later ones are read with Last.
                GlobalData.CheckForUpdate(True)
                Assert.Equal({"Your software is UpToDate."}, dialogs.Messages)
                GlobalData.installedSetup()
                Assert.Contains("InstalledSetup", File.ReadAllText(server.DataFile))
            End Using
            Using newer As New StandInServer(Function(data) data.Replace("<LatestVersion>1.0.0.0<", "<LatestVersion>1.1.0.0<"))
                UseServer(newer)
                GlobalData.CheckForUpdate(False)
                Assert.StartsWith("There is a newer software", dialogs.Messages.Last())
            End Using
            ' Both servers are disposed by now, so this check reaches no service and says so.
            GlobalData.CheckForUpdate(True)
            Assert.Equal("Vendor server cannot be connected, please try later.", dialogs.Messages.Last())
        End Using
    End Sub
End Class
