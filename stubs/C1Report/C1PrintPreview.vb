' Stand-in for ComponentOne's preview control C1.Win.C1Preview (C1PrintPreviewControl and the parts
' the forms' designer code sets), which no package registry serves. Written from what
' TimeSheetForProject's month report screens call. Only the preview pane is shown: it renders the
' document's pages through a PreviewPrintController and lays them one under the other, fitted to
' the pane's width, with a context menu to print. The outline, thumbnail and text search parts exist
' and keep the values the designer gives them, but are not shown.
Imports System.ComponentModel
Imports System.Drawing.Printing

Namespace C1.Win.C1Preview

    <Flags>
    Public Enum ShowRulersFlags
        None = 0
    End Enum

    Public Enum ZoomModeEnum
        Custom
    End Enum

    Public Class C1PrintPreviewControl
        Inherits Control

        Public ReadOnly Property PreviewPane As New PreviewPane()
        Public ReadOnly Property PreviewOutlineView As New TreeView()
        Public ReadOnly Property PreviewTextSearchPanel As New Panel()
        Public ReadOnly Property PreviewThumbnailView As New ThumbnailView()

        Public Sub New()
            PreviewPane.Dock = DockStyle.Fill
            Controls.Add(PreviewPane)
        End Sub

        ''' <summary>The document whose pages are shown.</summary>
        Public Property Document As PrintDocument
            Get
                Return PreviewPane.Document
            End Get
            Set(value As PrintDocument)
                PreviewPane.Document = value
            End Set
        End Property

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                PreviewOutlineView.Dispose() : PreviewTextSearchPanel.Dispose() : PreviewThumbnailView.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class ThumbnailView
        Inherits ListView

        Public Property ThumbnailSize As Size
        Public Property UseImageAsThumbnail As Boolean
    End Class

    ''' <summary>The pane that shows the pages.</summary>
    ''' <summary>The pane that shows the pages: one under the other, fitted to the pane's width,
    ''' scrolled with the scroll bar or the mouse wheel; the context menu prints.</summary>
    Public Class PreviewPane
        Inherits Panel
        Implements ISupportInitialize

        Private Const Gap As Integer = 12
        Private _document As PrintDocument
        Private _pages As PreviewPageInfo() = {}

        Public Property IntegrateExternalTools As Boolean
        Public Property PrintingLayout As Boolean
        Public Property ShowPrintableArea As Boolean
        Public Property ShowRulers As ShowRulersFlags
        Public Property SidesPadding As Size
        Public Property TrackMousePosition As Boolean
        Public Property ZoomMode As ZoomModeEnum

        Public Sub New()
            AutoScroll = True
            BackColor = Color.Gray
            DoubleBuffered = True
            SetStyle(ControlStyles.Selectable, True)
            ContextMenuStrip = New ContextMenuStrip()
            ContextMenuStrip.Items.Add("Print...", Nothing, AddressOf PrintClick)
        End Sub

        ''' <summary>Setting it renders the document's pages (printing it to a preview controller).</summary>
        Public Property Document As PrintDocument
            Get
                Return _document
            End Get
            Set(value As PrintDocument)
                _document = value
                _pages = {}
                If value IsNot Nothing Then
                    Dim previous As PrintController = value.PrintController
                    Dim preview As New PreviewPrintController() With {.UseAntiAlias = True}
                    value.PrintController = preview
                    Try
                        value.Print()
                    Finally
                        value.PrintController = previous
                    End Try
                    _pages = preview.GetPreviewPageInfo()
                End If
                AutoScrollPosition = Point.Empty
                UpdatePageLayout()
            End Set
        End Property

        ''' <summary>The width a page is drawn at and the scrollable height of all pages.</summary>
        Private Function PageSize(page As PreviewPageInfo) As Size
            Dim width As Integer = Math.Max(ClientSize.Width - 2 * Gap - SystemInformation.VerticalScrollBarWidth, 50)
            Return New Size(width, CInt(width * page.PhysicalSize.Height / Math.Max(page.PhysicalSize.Width, 1)))
        End Function

        Private Sub UpdatePageLayout()
            Dim height As Integer = Gap
            For Each page As PreviewPageInfo In _pages
                height += PageSize(page).Height + Gap
            Next
            AutoScrollMinSize = New Size(0, If(_pages.Length = 0, 0, height))
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            Dim y As Integer = Gap + AutoScrollPosition.Y
            For Each page As PreviewPageInfo In _pages
                Dim r As New Rectangle(New Point(Gap, y), PageSize(page))
                If r.IntersectsWith(e.ClipRectangle) Then
                    e.Graphics.FillRectangle(Brushes.White, r)
                    e.Graphics.DrawImage(page.Image, r)
                    e.Graphics.DrawRectangle(Pens.Black, r)
                End If
                y += r.Height + Gap
            Next
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            UpdatePageLayout()
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            ' About 100 pixels a notch.
            AutoScrollPosition = New Point(0, Math.Max(0, -AutoScrollPosition.Y - e.Delta * 100 \ 120))
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            Focus()   ' so the mouse wheel scrolls the pages
            MyBase.OnMouseDown(e)
        End Sub

        Private Sub PrintClick(sender As Object, e As EventArgs)
            If _document Is Nothing Then Return
            Using dialog As New PrintDialog With {.Document = _document, .UseEXDialog = True}
                If dialog.ShowDialog(Me) = DialogResult.OK Then _document.Print()
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
