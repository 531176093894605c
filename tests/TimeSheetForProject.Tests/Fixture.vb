Imports System.Reflection
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Points the program's settings at a stand-in server and does what a user's mouse does.
''' </summary>
Friend Module Fixture
    Friend ReadOnly Settings As Global.TimeSheetForProject.My.MySettings = Global.TimeSheetForProject.My.MySettings.Default

    ''' <summary>
    ''' The settings a user types in the Settings screen for the data file's user, and the vendor
    ''' service's address.
    ''' </summary>
    Friend Sub UseServer(ByVal server As StandInServer, Optional ByVal password As String = "anna2003")
        Settings.ProjectURL = server.Url & "/ProjectServer"
        Settings.ProjectUserName = "Anna Berg"
        Settings.ProjectPassword = password
        Settings.ProjectTrusted = "False"
        Settings.Firstday = FirstDayOfWeek.Monday
        Settings.Hollidays = "1,7,"
        Settings.TimeSheetDays = 7
        Settings.sheetovertime = False
        Settings.AutoTimeSheetRead = True
        Settings.TimeSheetCollapsed = False
        Global.LicenseManager.My.MySettings.Default("LicenseManager_dk_selrolia_adeptwebservice_Service1") = server.Url & "/Service.asmx"
    End Sub

    ''' <summary>
    ''' A click on a control that has no PerformClick, such as a PictureBox.
    ''' </summary>
    Friend Sub Click(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Types a value into a grid cell and ends the edit, as the grid's editor does.
    ''' </summary>
    Friend Sub Edit(ByVal grid As C1FlexGrid, ByVal row As Integer, ByVal col As Integer, ByVal text As String)
        grid(row, col) = text
        Dim afterEdit = CType(GetType(C1FlexGrid).GetField("AfterEditEvent", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(grid), [Delegate])
        afterEdit.DynamicInvoke(grid, New RowColEventArgs(row, col))
    End Sub
End Module
