Public Class inforation

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub inforation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Info.Text = "--------------------------------------------" & Chr(13) & Chr(10)
        Info.Text += "My machine could not access fabrikam server." & Chr(13) & Chr(10)
        Info.Text += "Machine Name:" & System.Environment.MachineName & Chr(13) & Chr(10)
        Info.Text += "License Number:" & My.Settings.LicenseNumber & Chr(13) & Chr(10)
        Info.Text += "--------------------------------------------" & Chr(13) & Chr(10)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim myret As String
            myret = Info.Text
            Clipboard.SetDataObject(myret)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Dim boby As String = ""
            Dim ToAddress As String = "Support@fabrikam.example"
            boby += Info.Text.Replace(Chr(13) & Chr(10), "<br>")
            Dim mymessage = "mailto:" + ToAddress + "?subject=Cannot access the Fabrikamserver " + "&body=" + boby + ""
            Dim p As New Process
            p.StartInfo.FileName = mymessage
            p.StartInfo.UseShellExecute = True
            p.StartInfo.RedirectStandardOutput = False
            p.Start()
        Catch ex As Exception
            MsgBox("Cannot open your email program.")
        End Try
    End Sub
End Class
