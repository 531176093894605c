<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PDSSetting
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PDSSetting))
        Me.Button1 = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.huskpassword = New System.Windows.Forms.CheckBox
        Me.useTrusted = New System.Windows.Forms.CheckBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.dbPassword = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.dbName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.URLName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.dailyhours = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Sunday = New System.Windows.Forms.CheckBox
        Me.Saturday = New System.Windows.Forms.CheckBox
        Me.Friday = New System.Windows.Forms.CheckBox
        Me.Tuesday = New System.Windows.Forms.CheckBox
        Me.thursday = New System.Windows.Forms.CheckBox
        Me.wednesday = New System.Windows.Forms.CheckBox
        Me.monday = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.firstday = New System.Windows.Forms.ComboBox
        Me.btnOk = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(322, 276)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Connect"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(412, 334)
        Me.TabControl1.TabIndex = 6
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(404, 308)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Access"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.huskpassword)
        Me.GroupBox1.Controls.Add(Me.useTrusted)
        Me.GroupBox1.Controls.Add(Me.TextBox5)
        Me.GroupBox1.Controls.Add(Me.dbPassword)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.dbName)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.URLName)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(386, 259)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Project Server Setting"
        '
        'huskpassword
        '
        Me.huskpassword.AutoSize = True
        Me.huskpassword.Checked = True
        Me.huskpassword.CheckState = System.Windows.Forms.CheckState.Checked
        Me.huskpassword.Location = New System.Drawing.Point(11, 225)
        Me.huskpassword.Name = "huskpassword"
        Me.huskpassword.Size = New System.Drawing.Size(126, 17)
        Me.huskpassword.TabIndex = 12
        Me.huskpassword.Text = "Remember Password"
        Me.huskpassword.UseVisualStyleBackColor = True
        '
        'useTrusted
        '
        Me.useTrusted.AutoSize = True
        Me.useTrusted.Location = New System.Drawing.Point(147, 199)
        Me.useTrusted.Name = "useTrusted"
        Me.useTrusted.Size = New System.Drawing.Size(80, 17)
        Me.useTrusted.TabIndex = 11
        Me.useTrusted.Text = "Use trusted"
        Me.useTrusted.UseVisualStyleBackColor = True
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Location = New System.Drawing.Point(10, 21)
        Me.TextBox5.Multiline = True
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(360, 78)
        Me.TextBox5.TabIndex = 10
        Me.TextBox5.Text = " You must insert the url for the web access. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "URL: " & _
            "            http://servername/projectserver" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Username:   John Doe" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Password:   ******" & _
            "*****" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " "
        '
        'dbPassword
        '
        Me.dbPassword.Location = New System.Drawing.Point(10, 199)
        Me.dbPassword.Name = "dbPassword"
        Me.dbPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.dbPassword.Size = New System.Drawing.Size(131, 20)
        Me.dbPassword.TabIndex = 7
        Me.dbPassword.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 183)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Password"
        '
        'dbName
        '
        Me.dbName.Location = New System.Drawing.Point(10, 160)
        Me.dbName.Name = "dbName"
        Me.dbName.Size = New System.Drawing.Size(131, 20)
        Me.dbName.TabIndex = 3
        Me.dbName.Text = "Administrator"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Username"
        '
        'URLName
        '
        Me.URLName.Location = New System.Drawing.Point(10, 121)
        Me.URLName.Name = "URLName"
        Me.URLName.Size = New System.Drawing.Size(293, 20)
        Me.URLName.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 105)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Url:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dailyhours)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Sunday)
        Me.TabPage2.Controls.Add(Me.Saturday)
        Me.TabPage2.Controls.Add(Me.Friday)
        Me.TabPage2.Controls.Add(Me.Tuesday)
        Me.TabPage2.Controls.Add(Me.thursday)
        Me.TabPage2.Controls.Add(Me.wednesday)
        Me.TabPage2.Controls.Add(Me.monday)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.firstday)
        Me.TabPage2.Controls.Add(Me.btnOk)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(404, 308)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Calender"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dailyhours
        '
        Me.dailyhours.Location = New System.Drawing.Point(219, 26)
        Me.dailyhours.Name = "dailyhours"
        Me.dailyhours.Size = New System.Drawing.Size(96, 20)
        Me.dailyhours.TabIndex = 13
        Me.dailyhours.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Location = New System.Drawing.Point(216, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Daily working hours"
        Me.Label6.Visible = False
        '
        'Sunday
        '
        Me.Sunday.AutoSize = True
        Me.Sunday.ForeColor = System.Drawing.Color.Maroon
        Me.Sunday.Location = New System.Drawing.Point(47, 233)
        Me.Sunday.Name = "Sunday"
        Me.Sunday.Size = New System.Drawing.Size(62, 17)
        Me.Sunday.TabIndex = 11
        Me.Sunday.Text = "Sunday"
        Me.Sunday.UseVisualStyleBackColor = True
        '
        'Saturday
        '
        Me.Saturday.AutoSize = True
        Me.Saturday.ForeColor = System.Drawing.Color.Maroon
        Me.Saturday.Location = New System.Drawing.Point(47, 212)
        Me.Saturday.Name = "Saturday"
        Me.Saturday.Size = New System.Drawing.Size(68, 17)
        Me.Saturday.TabIndex = 10
        Me.Saturday.Text = "Saturday"
        Me.Saturday.UseVisualStyleBackColor = True
        '
        'Friday
        '
        Me.Friday.AutoSize = True
        Me.Friday.ForeColor = System.Drawing.Color.Maroon
        Me.Friday.Location = New System.Drawing.Point(47, 192)
        Me.Friday.Name = "Friday"
        Me.Friday.Size = New System.Drawing.Size(54, 17)
        Me.Friday.TabIndex = 9
        Me.Friday.Text = "Friday"
        Me.Friday.UseVisualStyleBackColor = True
        '
        'Tuesday
        '
        Me.Tuesday.AutoSize = True
        Me.Tuesday.ForeColor = System.Drawing.Color.Maroon
        Me.Tuesday.Location = New System.Drawing.Point(47, 123)
        Me.Tuesday.Name = "Tuesday"
        Me.Tuesday.Size = New System.Drawing.Size(67, 17)
        Me.Tuesday.TabIndex = 8
        Me.Tuesday.Text = "Tuesday"
        Me.Tuesday.UseVisualStyleBackColor = True
        '
        'thursday
        '
        Me.thursday.AutoSize = True
        Me.thursday.ForeColor = System.Drawing.Color.Maroon
        Me.thursday.Location = New System.Drawing.Point(47, 169)
        Me.thursday.Name = "thursday"
        Me.thursday.Size = New System.Drawing.Size(70, 17)
        Me.thursday.TabIndex = 7
        Me.thursday.Text = "Thursday"
        Me.thursday.UseVisualStyleBackColor = True
        '
        'wednesday
        '
        Me.wednesday.AutoSize = True
        Me.wednesday.ForeColor = System.Drawing.Color.Maroon
        Me.wednesday.Location = New System.Drawing.Point(47, 146)
        Me.wednesday.Name = "wednesday"
        Me.wednesday.Size = New System.Drawing.Size(83, 17)
        Me.wednesday.TabIndex = 6
        Me.wednesday.Text = "Wednesday"
        Me.wednesday.UseVisualStyleBackColor = True
        '
        'monday
        '
        Me.monday.AutoSize = True
        Me.monday.ForeColor = System.Drawing.Color.Maroon
        Me.monday.Location = New System.Drawing.Point(47, 100)
        Me.monday.Name = "monday"
        Me.monday.Size = New System.Drawing.Size(64, 17)
        Me.monday.TabIndex = 5
        Me.monday.Text = "Monday"
        Me.monday.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Maroon
        Me.Label5.Location = New System.Drawing.Point(44, 83)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Hollidays"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(44, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Week First day"
        '
        'firstday
        '
        Me.firstday.ForeColor = System.Drawing.Color.Maroon
        Me.firstday.FormattingEnabled = True
        Me.firstday.Items.AddRange(New Object() {"Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday"})
        Me.firstday.Location = New System.Drawing.Point(47, 26)
        Me.firstday.Name = "firstday"
        Me.firstday.Size = New System.Drawing.Size(121, 21)
        Me.firstday.TabIndex = 1
        '
        'btnOk
        '
        Me.btnOk.ForeColor = System.Drawing.Color.Maroon
        Me.btnOk.Location = New System.Drawing.Point(47, 256)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'PDSSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(435, 351)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PDSSetting"
        Me.Text = "Project Server Settings"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents useTrusted As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents dbPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dbName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents URLName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents firstday As System.Windows.Forms.ComboBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Sunday As System.Windows.Forms.CheckBox
    Friend WithEvents Saturday As System.Windows.Forms.CheckBox
    Friend WithEvents Friday As System.Windows.Forms.CheckBox
    Friend WithEvents Tuesday As System.Windows.Forms.CheckBox
    Friend WithEvents thursday As System.Windows.Forms.CheckBox
    Friend WithEvents wednesday As System.Windows.Forms.CheckBox
    Friend WithEvents monday As System.Windows.Forms.CheckBox
    Friend WithEvents huskpassword As System.Windows.Forms.CheckBox
    Friend WithEvents dailyhours As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
