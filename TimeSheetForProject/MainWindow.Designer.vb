<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainWindow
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainWindow))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.TimeSheetMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.GanttMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.MonthReportMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.DetailedReportMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.UpdateMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.NewsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.NewVersionMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.ViewMenu, Me.HelpMenu})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(584, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsMenu, Me.ExitMenu})
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Text = "&File"
        '
        'SettingsMenu
        '
        Me.SettingsMenu.Name = "SettingsMenu"
        Me.SettingsMenu.Text = "&Settings..."
        '
        'ExitMenu
        '
        Me.ExitMenu.Name = "ExitMenu"
        Me.ExitMenu.Text = "E&xit"
        '
        'ViewMenu
        '
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TimeSheetMenu, Me.GanttMenu, Me.MonthReportMenu, Me.DetailedReportMenu})
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Text = "&View"
        '
        'TimeSheetMenu
        '
        Me.TimeSheetMenu.Name = "TimeSheetMenu"
        Me.TimeSheetMenu.Text = "&Time sheet"
        '
        'GanttMenu
        '
        Me.GanttMenu.Name = "GanttMenu"
        Me.GanttMenu.Text = "&Gantt"
        '
        'MonthReportMenu
        '
        Me.MonthReportMenu.Name = "MonthReportMenu"
        Me.MonthReportMenu.Text = "&Month report"
        '
        'DetailedReportMenu
        '
        Me.DetailedReportMenu.Name = "DetailedReportMenu"
        Me.DetailedReportMenu.Text = "&Detailed month report"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UpdateMenu, Me.NewsMenu, Me.NewVersionMenu})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Text = "&Help"
        '
        'UpdateMenu
        '
        Me.UpdateMenu.Name = "UpdateMenu"
        Me.UpdateMenu.Text = "Check for &update"
        '
        'NewsMenu
        '
        Me.NewsMenu.Name = "NewsMenu"
        Me.NewsMenu.Text = "&News"
        '
        'NewVersionMenu
        '
        Me.NewVersionMenu.Name = "NewVersionMenu"
        Me.NewVersionMenu.Text = "New &version"
        '
        'MainWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 362)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainWindow"
        Me.Text = "Time Sheet for Project Server"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimeSheetMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GanttMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MonthReportMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetailedReportMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewVersionMenu As System.Windows.Forms.ToolStripMenuItem
End Class
