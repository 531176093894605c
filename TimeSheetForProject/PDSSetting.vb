Imports System.Xml
Public Class PDSSetting
    Private Sub useTrusted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dbName.Enabled = Not useTrusted.Checked
        dbPassword.Enabled = Not useTrusted.Checked
    End Sub

    ''' <summary>
    ''' Writes the connection fields to settings and saves them before sending the PDSInfo probe.
    ''' The reply falls into one of three cases: the bare string ERROR, a message prefixed with
    ''' ERROR:, or an XML document whose STATUS node decides success.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            My.Settings.ProjectURL = URLName.Text
            My.Settings.ProjectUserName = dbName.Text
            My.Settings.ProjectPassword = dbPassword.Text
            My.Settings.ProjectTrusted = useTrusted.Checked
            My.Settings.RemeberPwd = huskpassword.Checked
            My.Settings.Save()
            Dim data As String = "<Request><PDSInfo></PDSInfo></Request>"
            Dim rst As String = GlobalData.ExecutePds(data)
            If rst.Equals("ERROR") Then
                MsgBox("Could not access Projecterver due to missing or incorrect access information.")
            ElseIf rst.StartsWith("ERROR:") Then
                ' Every occurrence of the prefix is removed before display, so a reply of
                ' ERROR:Timeout shows Timeout.
                MsgBox(rst.Replace("ERROR:", ""))
            Else
                Dim xdoc As New XmlDocument
                xdoc.LoadXml(rst)
                ' If the reply has no STATUS element, SelectSingleNode returns Nothing. Reading
                ' InnerText then throws, and the catch below reports that exception.
                Dim status As String = xdoc.SelectSingleNode("//STATUS").InnerText
                ' A status of 0 closes the dialog with an OK result. Any other value, for example
                ' 5, is shown inside the access-denied text.
                If status.Equals("0") Then
                    Me.Close()
                    DialogResult = Windows.Forms.DialogResult.OK

                Else
                    MsgBox("Access Denied... PDS Error:" + status + vbNewLine + " Incorrect Username or password.")
                End If

            End If
        Catch ex As Exception
            ' Failures from saving settings, sending the request or parsing the XML are shown only
            ' as the exception message.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills every control from the stored settings. Any exception is swallowed, so the form still
    ''' opens with whatever had been filled by then.
    ''' </summary>
    Private Sub PDSSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Combo index 0 is Monday through index 6, which is Sunday. An unrecognised stored
            ' value is reset to Monday in memory only; it is saved only if a later Save runs.
            Select Case My.Settings.Firstday
                Case FirstDayOfWeek.Monday
                    firstday.SelectedIndex = 0
                Case FirstDayOfWeek.Tuesday
                    firstday.SelectedIndex = 1
                Case FirstDayOfWeek.Wednesday
                    firstday.SelectedIndex = 2
                Case FirstDayOfWeek.Thursday
                    firstday.SelectedIndex = 3
                Case FirstDayOfWeek.Friday
                    firstday.SelectedIndex = 4
                Case FirstDayOfWeek.Saturday
                    firstday.SelectedIndex = 5
                Case FirstDayOfWeek.Sunday
                    firstday.SelectedIndex = 6
                Case Else
                    My.Settings.Firstday = FirstDayOfWeek.Monday
                    firstday.SelectedIndex = 0
            End Select
            ' Non-working days are stored as comma-separated numbers, where 1 is Sunday and 7 is
            ' Saturday. An empty value defaults to Sunday and Saturday.
            If My.Settings.Hollidays.Length = 0 Then
                My.Settings.Hollidays = "1,7"
            End If
            ' Values written by btnOk end with a comma, so "2,7," also yields an empty item, which
            ' matches no branch. Boxes are only ever checked here, never cleared.
            Dim days() As String = My.Settings.Hollidays.Split(","c)
            For index As Integer = 0 To days.Length - 1
                Dim day As String = days(index)
                If day = "1" Then
                    Me.Sunday.Checked = True
                ElseIf day = "2" Then
                    monday.Checked = True
                ElseIf day = "3" Then
                    Tuesday.Checked = True
                ElseIf day = "4" Then
                    wednesday.Checked = True
                ElseIf day = "5" Then
                    thursday.Checked = True
                ElseIf day = "6" Then
                    Friday.Checked = True
                ElseIf day = "7" Then
                    Saturday.Checked = True
                End If
            Next
            URLName.Text = My.Settings.ProjectURL
            dbName.Text = My.Settings.ProjectUserName
            dbPassword.Text = My.Settings.ProjectPassword
            huskpassword.Checked = My.Settings.RemeberPwd
            dailyhours.Text = My.Settings.dalyworkinghours
            useTrusted.Checked = My.Settings.ProjectTrusted
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ' IsNumeric accepts text such as 7.5, and the text is stored unchanged as entered.
            If Not IsNumeric(dailyhours.Text) Then
                MsgBox("Daily hours must be a numeric field...", MsgBoxStyle.Critical, "Numerc error")
                Exit Sub
            End If
            ' Reverses the mapping used in Load. An index of -1, meaning nothing is selected,
            ' leaves the stored first day as it was.
            Select Case firstday.SelectedIndex
                Case 0
                    My.Settings.Firstday = FirstDayOfWeek.Monday
                Case 1
                    My.Settings.Firstday = FirstDayOfWeek.Tuesday
                Case 2
                    My.Settings.Firstday = FirstDayOfWeek.Wednesday
                Case 3
                    My.Settings.Firstday = FirstDayOfWeek.Thursday
                Case 4
                    My.Settings.Firstday = FirstDayOfWeek.Friday
                Case 5
                    My.Settings.Firstday = FirstDayOfWeek.Saturday
                Case 6
                    My.Settings.Firstday = FirstDayOfWeek.Sunday
            End Select
            ' Builds the list in Monday-to-Sunday order with a trailing comma. For example,
            ' Saturday plus Sunday gives "7,1,". With nothing checked the value is empty, and the
            ' next Load turns that into "1,7".
            Dim hollidays As String = ""
            If monday.Checked Then
                hollidays &= "2,"
            End If
            If Tuesday.Checked Then
                hollidays &= "3,"
            End If
            If wednesday.Checked Then
                hollidays &= "4,"
            End If
            If thursday.Checked Then
                hollidays &= "5,"
            End If
            If Friday.Checked Then
                hollidays &= "6,"
            End If
            If Saturday.Checked Then
                hollidays &= "7,"
            End If
            If Sunday.Checked Then
                hollidays &= "1,"
            End If
            ' Saves only the first day, the daily hours and the non-working days; the connection
            ' fields are left untouched.
            My.Settings.dalyworkinghours = dailyhours.Text
            My.Settings.Hollidays = hollidays
            My.Settings.Save()
            MsgBox("Saved...")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Disables the user name and password fields while trusted access is checked. The last
    ''' assignment in Load raises this event only when it changes the checkbox value.
    ''' </summary>
    Private Sub useTrusted_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles useTrusted.CheckedChanged
        Try
            dbName.Enabled = Not useTrusted.Checked
            dbPassword.Enabled = Not useTrusted.Checked
        Catch ex As Exception

        End Try
    End Sub
End Class
