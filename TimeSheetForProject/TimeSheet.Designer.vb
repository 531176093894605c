<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TimeSheet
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TimeSheet))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Collaps = New System.Windows.Forms.CheckBox
        Me.dayperiod = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btAutoRead = New System.Windows.Forms.Button
        Me.autoread = New System.Windows.Forms.CheckBox
        Me.Help = New System.Windows.Forms.CheckBox
        Me.imgsaveme = New System.Windows.Forms.PictureBox
        Me.Preview = New System.Windows.Forms.PictureBox
        Me.Print = New System.Windows.Forms.PictureBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.searchtxt = New System.Windows.Forms.TextBox
        Me.Calenderdatalright = New System.Windows.Forms.Label
        Me.Calenderdataleft = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.ovtTime = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Projects = New System.Windows.Forms.ComboBox
        Me.C1TimeSheet = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.imgsaveme, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Preview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Print, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1TimeSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Collaps)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dayperiod)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btAutoRead)
        Me.SplitContainer1.Panel1.Controls.Add(Me.autoread)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Help)
        Me.SplitContainer1.Panel1.Controls.Add(Me.imgsaveme)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Preview)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Print)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnSearch)
        Me.SplitContainer1.Panel1.Controls.Add(Me.searchtxt)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Calenderdatalright)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Calenderdataleft)
        Me.SplitContainer1.Panel1.Controls.Add(Me.PictureBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.PictureBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.DateTimePicker1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ovtTime)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Projects)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.RichTextBox1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.C1TimeSheet)
        Me.SplitContainer1.Size = New System.Drawing.Size(879, 523)
        Me.SplitContainer1.SplitterDistance = 105
        Me.SplitContainer1.TabIndex = 0
        '
        'Collaps
        '
        Me.Collaps.AutoSize = True
        Me.Collaps.Location = New System.Drawing.Point(723, 54)
        Me.Collaps.Name = "Collaps"
        Me.Collaps.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Collaps.Size = New System.Drawing.Size(102, 17)
        Me.Collaps.TabIndex = 48
        Me.Collaps.Text = "Show Collapsed"
        Me.Collaps.UseVisualStyleBackColor = True
        '
        'dayperiod
        '
        Me.dayperiod.FormattingEnabled = True
        Me.dayperiod.Items.AddRange(New Object() {"7", "14", "21", "28"})
        Me.dayperiod.Location = New System.Drawing.Point(597, 5)
        Me.dayperiod.Name = "dayperiod"
        Me.dayperiod.Size = New System.Drawing.Size(58, 21)
        Me.dayperiod.TabIndex = 47
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(518, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "Period in days"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "Task search"
        '
        'btAutoRead
        '
        Me.btAutoRead.Location = New System.Drawing.Point(314, 8)
        Me.btAutoRead.Name = "btAutoRead"
        Me.btAutoRead.Size = New System.Drawing.Size(179, 20)
        Me.btAutoRead.TabIndex = 42
        Me.btAutoRead.Text = "Get Hours from Project server"
        Me.btAutoRead.UseVisualStyleBackColor = True
        '
        'autoread
        '
        Me.autoread.AutoSize = True
        Me.autoread.Location = New System.Drawing.Point(728, 37)
        Me.autoread.Name = "autoread"
        Me.autoread.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.autoread.Size = New System.Drawing.Size(97, 17)
        Me.autoread.TabIndex = 41
        Me.autoread.Text = "Automatic read"
        Me.autoread.UseVisualStyleBackColor = True
        '
        'Help
        '
        Me.Help.Appearance = System.Windows.Forms.Appearance.Button
        Me.Help.AutoSize = True
        Me.Help.BackgroundImage = My.Resources.Resources.questionmark
        Me.Help.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Help.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Help.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Help.Location = New System.Drawing.Point(741, 79)
        Me.Help.Name = "Help"
        Me.Help.Size = New System.Drawing.Size(23, 23)
        Me.Help.TabIndex = 40
        Me.Help.Text = "?"
        Me.Help.UseVisualStyleBackColor = True
        '
        'imgsaveme
        '
        Me.imgsaveme.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgsaveme.Image = My.Resources.Resources.save
        Me.imgsaveme.Location = New System.Drawing.Point(59, 83)
        Me.imgsaveme.Name = "imgsaveme"
        Me.imgsaveme.Size = New System.Drawing.Size(20, 19)
        Me.imgsaveme.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgsaveme.TabIndex = 39
        Me.imgsaveme.TabStop = False
        '
        'Preview
        '
        Me.Preview.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Preview.Image = My.Resources.Resources.preview
        Me.Preview.Location = New System.Drawing.Point(35, 83)
        Me.Preview.Name = "Preview"
        Me.Preview.Size = New System.Drawing.Size(18, 19)
        Me.Preview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Preview.TabIndex = 38
        Me.Preview.TabStop = False
        '
        'Print
        '
        Me.Print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Print.Image = My.Resources.Resources.print1
        Me.Print.Location = New System.Drawing.Point(12, 84)
        Me.Print.Name = "Print"
        Me.Print.Size = New System.Drawing.Size(21, 18)
        Me.Print.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Print.TabIndex = 37
        Me.Print.TabStop = False
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(314, 34)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(179, 19)
        Me.btnSearch.TabIndex = 36
        Me.btnSearch.Text = "Search tasks"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'searchtxt
        '
        Me.searchtxt.Location = New System.Drawing.Point(83, 34)
        Me.searchtxt.Name = "searchtxt"
        Me.searchtxt.Size = New System.Drawing.Size(225, 20)
        Me.searchtxt.TabIndex = 35
        '
        'Calenderdatalright
        '
        Me.Calenderdatalright.AutoSize = True
        Me.Calenderdatalright.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Calenderdatalright.ForeColor = System.Drawing.Color.Maroon
        Me.Calenderdatalright.Location = New System.Drawing.Point(600, 87)
        Me.Calenderdatalright.Name = "Calenderdatalright"
        Me.Calenderdatalright.Size = New System.Drawing.Size(55, 16)
        Me.Calenderdatalright.TabIndex = 34
        Me.Calenderdatalright.Text = "Label3"
        '
        'Calenderdataleft
        '
        Me.Calenderdataleft.AutoSize = True
        Me.Calenderdataleft.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Calenderdataleft.ForeColor = System.Drawing.Color.Maroon
        Me.Calenderdataleft.Location = New System.Drawing.Point(311, 86)
        Me.Calenderdataleft.Name = "Calenderdataleft"
        Me.Calenderdataleft.Size = New System.Drawing.Size(55, 16)
        Me.Calenderdataleft.TabIndex = 33
        Me.Calenderdataleft.Text = "Label2"
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = My.Resources.Resources.arrowright1
        Me.PictureBox2.Location = New System.Drawing.Point(563, 82)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 32
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = My.Resources.Resources.arrowleft1
        Me.PictureBox1.Location = New System.Drawing.Point(402, 82)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 31
        Me.PictureBox1.TabStop = False
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CalendarForeColor = System.Drawing.Color.Maroon
        Me.DateTimePicker1.Location = New System.Drawing.Point(428, 82)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(129, 20)
        Me.DateTimePicker1.TabIndex = 30
        '
        'ovtTime
        '
        Me.ovtTime.AutoSize = True
        Me.ovtTime.Location = New System.Drawing.Point(715, 18)
        Me.ovtTime.Name = "ovtTime"
        Me.ovtTime.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ovtTime.Size = New System.Drawing.Size(110, 17)
        Me.ovtTime.TabIndex = 28
        Me.ovtTime.Text = "Activate Overtime"
        Me.ovtTime.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(32, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Projects"
        '
        'Projects
        '
        Me.Projects.FormattingEnabled = True
        Me.Projects.Location = New System.Drawing.Point(83, 12)
        Me.Projects.Name = "Projects"
        Me.Projects.Size = New System.Drawing.Size(225, 21)
        Me.Projects.TabIndex = 26
        '
        'C1TimeSheet
        '
        Me.C1TimeSheet.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1TimeSheet.BackColor = System.Drawing.Color.LightYellow
        Me.C1TimeSheet.ColumnInfo = "10,1,0,0,0,85,Columns:"
        Me.C1TimeSheet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1TimeSheet.Location = New System.Drawing.Point(0, 0)
        Me.C1TimeSheet.Name = "C1TimeSheet"
        Me.C1TimeSheet.Rows.DefaultSize = 17
        Me.C1TimeSheet.Size = New System.Drawing.Size(879, 414)
        Me.C1TimeSheet.StyleInfo = resources.GetString("C1TimeSheet.StyleInfo")
        Me.C1TimeSheet.TabIndex = 0
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RichTextBox1.Location = New System.Drawing.Point(390, -3)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(468, 268)
        Me.RichTextBox1.TabIndex = 1
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.Visible = False
        '
        'TimeSheet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(879, 523)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "TimeSheet"
        Me.Text = "TimeSheet"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.imgsaveme, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Preview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Print, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1TimeSheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents C1TimeSheet As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Projects As System.Windows.Forms.ComboBox
    Friend WithEvents ovtTime As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Calenderdataleft As System.Windows.Forms.Label
    Friend WithEvents Calenderdatalright As System.Windows.Forms.Label
    Friend WithEvents searchtxt As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents Print As System.Windows.Forms.PictureBox
    Friend WithEvents Preview As System.Windows.Forms.PictureBox
    Friend WithEvents Help As System.Windows.Forms.CheckBox
    Friend WithEvents imgsaveme As System.Windows.Forms.PictureBox
    Friend WithEvents autoread As System.Windows.Forms.CheckBox
    Friend WithEvents btAutoRead As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dayperiod As System.Windows.Forms.ComboBox
    Friend WithEvents Collaps As System.Windows.Forms.CheckBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
End Class
