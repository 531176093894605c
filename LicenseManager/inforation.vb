''' <summary>
''' Dialog that builds a text report of the machine name and saved license number for when the
''' licensing server cannot be reached. The user can copy the report to the clipboard or send it
''' through the default mail program. The report is assembled on Load, so both buttons act on
''' whatever Info holds at the moment they are clicked.
''' </summary>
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


        Info.Text = "--------------------------------------------" & vbCrLf
        Info.Text += "My machine could not access fabrikam server." & vbCrLf
        Info.Text += "Machine Name:" & System.Environment.MachineName & vbCrLf
        Info.Text += "License Number:" & My.Settings.LicenseNumber & vbCrLf
        Info.Text += "--------------------------------------------" & vbCrLf
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Clipboard.SetDataObject(Info.Text)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            ' Line breaks become <br> tags before the text goes into the mailto body; starting a
            ' mailto URI with UseShellExecute passes it to the registered mail handler, and any
            ' failure shows a message instead.
            Dim body As String = Info.Text.Replace(vbCrLf, "<br>")
            Dim ToAddress As String = "Support@fabrikam.example"
            Dim mymessage = "mailto:" + ToAddress + "?subject=Cannot access the Fabrikamserver " + "&body=" + body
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
