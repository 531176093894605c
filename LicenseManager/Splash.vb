''' <summary>
''' Startup dialog that lets the user continue a trial, activate online with a license number and
''' email, or enter activation keys by hand. Each path ends by setting DialogResult, which closes
''' the form when it is shown with ShowDialog. The settings it saves, such as Waitforactivation,
''' persist across runs and are read back on the next load.
''' </summary>
Public Class Splash

    Private Sub Splash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ProductLabel.Text = My.Settings.ProductName
        DaysLeftLabel.Text = "Trial days left: " & GlobalOne.DaysLeft()
        LicenseNumber.Text = My.Settings.LicenseNumber
        ManualGroup.Visible = My.Settings.Waitforactivation
    End Sub

    Private Sub TryButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TryButton.Click
        ' If the trial license fails validation, DialogResult stays unset and the form stays open.
        ' Otherwise DaysLeft 3 gives Retry, and 0 or below gives Abort.
        If GlobalOne.ValidateLicense(My.Settings.TrialVersion) Then
            If GlobalOne.DaysLeft() > 0 Then
                Me.DialogResult = System.Windows.Forms.DialogResult.Retry
            Else
                Me.DialogResult = System.Windows.Forms.DialogResult.Abort
            End If
        End If
    End Sub

    Private Sub ActivateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivateButton.Click
        ' The number is saved before validation, so it is kept even when validation fails.
        My.Settings.LicenseNumber = LicenseNumber.Text
        My.Settings.Save()
        If GlobalOne.ValidateLicense(LicenseNumber.Text) Then
            GlobalOne.ActivateLicense(Email.Text)
            If GlobalOne.validateAgain() Then Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        End If
    End Sub

    Private Sub ManualButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManualButton.Click
        My.Settings.LicenseNumber = LicenseNumber.Text
        Dim info As New inforation
        info.ShowDialog(Me)
        ' Setting Waitforactivation makes the next load show the manual group again.
        My.Settings.Manualactivation = True
        My.Settings.Waitforactivation = True
        My.Settings.Save()
        ManualGroup.Visible = True
    End Sub

    Private Sub KeysButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KeysButton.Click
        My.Settings.ActivationKey = ActivationKey.Text
        My.Settings.CumputerKey = ComputerKey.Text
        My.Settings.Save()
        ' The keys are saved first, and the form closes with Yes only when validateAgain returns
        ' True.
        If GlobalOne.validateAgain() Then Me.DialogResult = System.Windows.Forms.DialogResult.Yes
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
End Class
