Imports System.Windows.Forms
Imports LicenseManager

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class LicenseTests

    Private ReadOnly license As New AdeptLicense
    ''' <summary>
    ''' MySettings.Default is one object for the whole process, so a value written by one test stays
    ''' visible to the next test and to the LicenseManager code that reads the same settings.
    ''' </summary>
    Private ReadOnly Settings As Global.LicenseManager.My.MySettings = Global.LicenseManager.My.MySettings.Default

    ''' <summary>
    ''' xUnit builds a new instance for every test, so this runs before each one: resetall clears
    ''' the stored licence and the three settings go back to their starting values, so every test
    ''' starts from the same state.
    ''' </summary>
    Public Sub New()
        license.resetall()
        Settings.Waitforactivation = False
        Settings.Started = False
        Settings.Duration = 0
    End Sub

    ''' <summary>
    ''' PerformClick raises Click only when the button can be selected, so its form must be shown
    ''' and the button visible and enabled.
    ''' </summary>
    Private Shared Sub Click(ByVal button As Button)
        button.PerformClick()
    End Sub

    <Fact>
    Public Sub CheckLicenseShowsTheSplashAndClosingItRefuses()
        license.settrialversion("TRIAL-KEY")
        Dim shown As String = Nothing
        Using dialogs As New Dialogs
            ' The Dialogs timer hands the visible splash to this action. The action records the
            ' product label and closes the splash, which lets the modal checkLicense call return.
            dialogs.OnForm("Splash", Sub(f)
                                         shown = CType(f, Splash).ProductLabel.Text
                                         Click(CType(f, Splash).CloseButton)
                                     End Sub)
            ' This is asserted inside the Using block because checkLicense waits on the splash and
            ' only the running Dialogs timer closes it. Closing without activating is expected to
            ' give Expired.
            Assert.Equal(AdeptLicense.LicenseForms.Expired, CType(license.checkLicense("TimeSheetForProject"), AdeptLicense.LicenseForms))
        End Using
        Assert.Equal("TimeSheetForProject", shown)
        ' The trial key given before the check is expected to stay in settings, and the licence is
        ' still not activated.
        Assert.Equal("TRIAL-KEY", Settings.TrialVersion)
        Assert.Equal("False", license.isActivated)
    End Sub

    <Fact>
    Public Sub EveryWayOutOfTheSplashEndsRefused()
        Dim splash As Splash = Nothing
        Using dialogs As New Dialogs
            ' Any inforation window opened by the splash's buttons is closed with OK, so the next
            ' click in the splash action can go ahead.
            dialogs.OnForm("inforation", Sub(f) Click(CType(f, inforation).OK_Button))
            dialogs.OnForm("Splash", Sub(f)
                                         splash = CType(f, Splash)
                                         ' Each way out is tried in turn, with its fields typed
                                         ' first. The library refuses every key, so each attempt
                                         ' is expected to fail and leave the splash open.
                                         Click(splash.TryButton)
                                         splash.LicenseNumber.Text = "LN-1234"
                                         splash.Email.Text = "anna@example.org"
                                         Click(splash.ActivateButton)
                                         Click(splash.ManualButton)
                                         splash.ActivationKey.Text = "ACT-KEY"
                                         splash.ComputerKey.Text = "COMP-KEY"
                                         Click(splash.KeysButton)
                                         Assert.True(splash.Visible)
                                         Click(splash.CloseButton)
                                     End Sub)
            Assert.Equal(AdeptLicense.LicenseForms.Expired, CType(license.ShowSplash(), AdeptLicense.LicenseForms))
            ' Dialogs answers message boxes with OK and records them. At least one of them is
            ' expected to carry the library's refusal wording.
            Assert.Contains(dialogs.Messages, Function(m) m.Contains("not valid"))
        End Using
        ' What the user typed is expected to be kept even though activation failed.
        Assert.Equal("LN-1234", license.LicenseNumber)
        Assert.True(license.ManualActiavtion)
        Assert.True(Settings.Waitforactivation)
        Assert.Equal("ACT-KEY", license.ActivationKey)
        Assert.Equal("COMP-KEY", Settings.CumputerKey)
        Assert.Equal("False", license.isActivated)
    End Sub

    <Fact>
    Public Sub TheStandInValidatesNoKey()
        license.settrialversion("TRIAL-KEY")
        ' Because the library refuses everything, both calls return False, and the duration
        ' setting keeps the 0 set in the constructor.
        Assert.False(GlobalOne.ValidateLicense("TRIAL-KEY"))
        Assert.False(GlobalOne.ActivateLicense("anna@example.org"))
        Assert.Equal(0, Settings.Duration)
    End Sub

    <Fact>
    Public Sub ResetAllClearsTheStoredLicence()
        ' Non-default values are set first, so the asserts below show that resetall empties them.
        Settings.LicenseNumber = "LN-1"
        Settings.ActivationKey = "A"
        Settings.CumputerKey = "C"
        Settings.Manualactivation = True
        Settings.isActivated = True
        license.resetall()
        Assert.Equal("", license.LicenseNumber)
        Assert.Equal("", license.ActivationKey)
        Assert.Equal("", Settings.CumputerKey)
        Assert.False(license.ManualActiavtion)
        Assert.Equal("False", license.isActivated)
    End Sub

    <Fact>
    Public Sub DaysLeftNeverGoesBelowZero()
        Settings.Started = True
        ' The licence is started with an expiry five days in the past. Days left would be -5, but
        ' Duration is expected to give the text "0".
        Settings.ExpireDate = Date.Now.AddDays(-5)
        Assert.Equal("0", license.Duration)
    End Sub

    <Fact>
    Public Sub TheSupportTextCarriesMachineAndLicenceNumberAndIsCopied()
        ' This is set before the window is shown, so its support text can include the number.
        Settings.LicenseNumber = "LN-5678"
        Using info As New inforation
            info.Show()
            Assert.Contains("Machine Name:" & Environment.MachineName, info.Info.Text)
            Assert.Contains("License Number:LN-5678", info.Info.Text)
            ' Button1 is expected to copy the whole support text to the clipboard.
            Click(info.Button1)
            Assert.Equal(info.Info.Text, Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub TheLicenceServiceRefusesEveryCall()
        Using server As New StandInServer
            ' The generated web-service proxy takes its address from this setting, so the setting
            ' must change before the proxy is created.
            Settings("LicenseManager_WBLicenseKey_QlmService") = server.Url & "/QLM/QlmService.asmx"
            Dim service As New WBLicenseKey.QlmService
            ' ThrowsAny also accepts types derived from SoapException. The fault the server sends
            ' must contain "refuses".
            Dim refusal = Assert.ThrowsAny(Of Web.Services.Protocols.SoapException)(Function() service.IsLicenseKeyValid("LN-1234"))
            Assert.Contains("refuses", refusal.Message)
        End Using
    End Sub
End Class
