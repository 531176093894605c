<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rapportmonth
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Rapportmonth))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.View = New System.Windows.Forms.Button
        Me.Finish = New System.Windows.Forms.Label
        Me.DateTimePickerFinish = New System.Windows.Forms.DateTimePicker
        Me.Start = New System.Windows.Forms.Label
        Me.DateTimePickerStart = New System.Windows.Forms.DateTimePicker
        Me.C1PrintPreviewControl1 = New C1.Win.C1Preview.C1PrintPreviewControl
        Me.C1Report1 = New C1.Win.C1Report.C1Report
        Me.Label1 = New System.Windows.Forms.Label
        Me.Projects = New System.Windows.Forms.ComboBox
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.C1PrintPreviewControl1.PreviewPane, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1PrintPreviewControl1.SuspendLayout()
        CType(Me.C1Report1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Projects)
        Me.SplitContainer1.Panel1.Controls.Add(Me.View)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Finish)
        Me.SplitContainer1.Panel1.Controls.Add(Me.DateTimePickerFinish)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Start)
        Me.SplitContainer1.Panel1.Controls.Add(Me.DateTimePickerStart)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.C1PrintPreviewControl1)
        Me.SplitContainer1.Size = New System.Drawing.Size(791, 522)
        Me.SplitContainer1.SplitterDistance = 48
        Me.SplitContainer1.TabIndex = 0
        '
        'View
        '
        Me.View.Location = New System.Drawing.Point(658, 13)
        Me.View.Name = "View"
        Me.View.Size = New System.Drawing.Size(75, 23)
        Me.View.TabIndex = 37
        Me.View.Text = "View"
        Me.View.UseVisualStyleBackColor = True
        '
        'Finish
        '
        Me.Finish.AutoSize = True
        Me.Finish.Location = New System.Drawing.Point(201, 20)
        Me.Finish.Name = "Finish"
        Me.Finish.Size = New System.Drawing.Size(20, 13)
        Me.Finish.TabIndex = 36
        Me.Finish.Text = "To"
        '
        'DateTimePickerFinish
        '
        Me.DateTimePickerFinish.CalendarForeColor = System.Drawing.Color.Maroon
        Me.DateTimePickerFinish.Location = New System.Drawing.Point(227, 16)
        Me.DateTimePickerFinish.Name = "DateTimePickerFinish"
        Me.DateTimePickerFinish.Size = New System.Drawing.Size(129, 20)
        Me.DateTimePickerFinish.TabIndex = 35
        '
        'Start
        '
        Me.Start.AutoSize = True
        Me.Start.Location = New System.Drawing.Point(9, 20)
        Me.Start.Name = "Start"
        Me.Start.Size = New System.Drawing.Size(30, 13)
        Me.Start.TabIndex = 34
        Me.Start.Text = "From"
        '
        'DateTimePickerStart
        '
        Me.DateTimePickerStart.CalendarForeColor = System.Drawing.Color.Maroon
        Me.DateTimePickerStart.Location = New System.Drawing.Point(60, 16)
        Me.DateTimePickerStart.Name = "DateTimePickerStart"
        Me.DateTimePickerStart.Size = New System.Drawing.Size(129, 20)
        Me.DateTimePickerStart.TabIndex = 33
        '
        'C1PrintPreviewControl1
        '
        Me.C1PrintPreviewControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1PrintPreviewControl1.Location = New System.Drawing.Point(0, 0)
        Me.C1PrintPreviewControl1.Name = "C1PrintPreviewControl1"
        '
        'C1PrintPreviewControl1.PreviewOutlineView
        '
        Me.C1PrintPreviewControl1.PreviewOutlineView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1PrintPreviewControl1.PreviewOutlineView.Location = New System.Drawing.Point(0, 0)
        Me.C1PrintPreviewControl1.PreviewOutlineView.Name = "OutlineView"
        Me.C1PrintPreviewControl1.PreviewOutlineView.Size = New System.Drawing.Size(165, 427)
        Me.C1PrintPreviewControl1.PreviewOutlineView.TabIndex = 0
        '
        'C1PrintPreviewControl1.PreviewPane
        '
        CType(Me.C1PrintPreviewControl1.PreviewPane, System.Windows.Forms.Panel).BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.C1PrintPreviewControl1.PreviewPane.IntegrateExternalTools = True
        Me.C1PrintPreviewControl1.PreviewPane.PrintingLayout = True
        Me.C1PrintPreviewControl1.PreviewPane.ShowPrintableArea = False
        Me.C1PrintPreviewControl1.PreviewPane.ShowRulers = C1.Win.C1Preview.ShowRulersFlags.None
        Me.C1PrintPreviewControl1.PreviewPane.SidesPadding = New System.Drawing.Size(0, 18)
        Me.C1PrintPreviewControl1.PreviewPane.TabIndex = 0
        Me.C1PrintPreviewControl1.PreviewPane.TrackMousePosition = True
        Me.C1PrintPreviewControl1.PreviewPane.ZoomMode = C1.Win.C1Preview.ZoomModeEnum.Custom
        '
        'C1PrintPreviewControl1.PreviewTextSearchPanel
        '
        Me.C1PrintPreviewControl1.PreviewTextSearchPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.C1PrintPreviewControl1.PreviewTextSearchPanel.Location = New System.Drawing.Point(550, 0)
        Me.C1PrintPreviewControl1.PreviewTextSearchPanel.MinimumSize = New System.Drawing.Size(180, 240)
        Me.C1PrintPreviewControl1.PreviewTextSearchPanel.Name = "PreviewTextSearchPanel"
        Me.C1PrintPreviewControl1.PreviewTextSearchPanel.Size = New System.Drawing.Size(180, 453)
        Me.C1PrintPreviewControl1.PreviewTextSearchPanel.TabIndex = 0
        Me.C1PrintPreviewControl1.PreviewTextSearchPanel.Visible = False
        '
        'C1PrintPreviewControl1.PreviewThumbnailView
        '
        Me.C1PrintPreviewControl1.PreviewThumbnailView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1PrintPreviewControl1.PreviewThumbnailView.HideSelection = False
        Me.C1PrintPreviewControl1.PreviewThumbnailView.Location = New System.Drawing.Point(0, 0)
        Me.C1PrintPreviewControl1.PreviewThumbnailView.Name = "ThumbnailView"
        Me.C1PrintPreviewControl1.PreviewThumbnailView.OwnerDraw = True
        Me.C1PrintPreviewControl1.PreviewThumbnailView.Size = New System.Drawing.Size(165, 397)
        Me.C1PrintPreviewControl1.PreviewThumbnailView.TabIndex = 0
        Me.C1PrintPreviewControl1.PreviewThumbnailView.ThumbnailSize = New System.Drawing.Size(96, 96)
        Me.C1PrintPreviewControl1.PreviewThumbnailView.UseImageAsThumbnail = False
        Me.C1PrintPreviewControl1.Size = New System.Drawing.Size(791, 470)
        Me.C1PrintPreviewControl1.TabIndex = 0
        Me.C1PrintPreviewControl1.Text = "C1PrintPreviewControl1"
        '
        'C1Report1
        '
        Me.C1Report1.ReportDefinition = resources.GetString("C1Report1.ReportDefinition")
        Me.C1Report1.ReportName = "C1Report1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(364, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Projects"
        '
        'Projects
        '
        Me.Projects.FormattingEnabled = True
        Me.Projects.Location = New System.Drawing.Point(415, 14)
        Me.Projects.Name = "Projects"
        Me.Projects.Size = New System.Drawing.Size(225, 21)
        Me.Projects.TabIndex = 38
        '
        'Rapportmonth
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(791, 522)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Rapportmonth"
        Me.Text = "Month Report"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.C1PrintPreviewControl1.PreviewPane, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1PrintPreviewControl1.ResumeLayout(False)
        Me.C1PrintPreviewControl1.PerformLayout()
        CType(Me.C1Report1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Finish As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerFinish As System.Windows.Forms.DateTimePicker
    Friend WithEvents Start As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents C1PrintPreviewControl1 As C1.Win.C1Preview.C1PrintPreviewControl
    Friend WithEvents View As System.Windows.Forms.Button
    Friend WithEvents C1Report1 As C1.Win.C1Report.C1Report
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Projects As System.Windows.Forms.ComboBox
End Class
