Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' The licence check runs before the main window. The program goes on only when the
        ''' software is activated or in its trial, and not expired; otherwise it ends here. The
        ''' installation is reported once, on the first start.
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Dim runtemp As Boolean = False
            general.checksoftware(runtemp)
            If Not (My.Settings.isActivated Or runtemp) Or My.Settings.Expired Then
                e.Cancel = True
                Exit Sub
            End If
            If My.Settings.DateInstalled = #1/1/2000# Then
                GlobalData.installedSetup()
                My.Settings.DateInstalled = Date.Now
                My.Settings.Save()
            End If
        End Sub
    End Class
End Namespace
