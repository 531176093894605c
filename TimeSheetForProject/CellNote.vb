Imports C1.Win.C1FlexGrid

''' <summary>
''' A task comment from the server, kept as the UserData of the task's name cell.
''' </summary>
Public Class CellNote
    Private noteText As String
    Private grid As C1FlexGrid
    Private row As Integer

    Public Sub New(ByVal text As String, ByVal grid As C1FlexGrid, ByVal row As Integer)
        Me.noteText = text
        Me.grid = grid
        Me.row = row
    End Sub

    Public ReadOnly Property Text() As String
        Get
            Return noteText
        End Get
    End Property

    ''' <summary>
    ''' The task name of the note's row, shown as the title of the note.
    ''' </summary>
    Public ReadOnly Property Task() As String
        Get
            Return CStr(grid(row, SheetCount.TaskName))
        End Get
    End Property
End Class

''' <summary>
''' Shows the note of the cell under the mouse as a tool tip.
''' </summary>
Public Class CellNoteManager
    Private WithEvents grid As C1FlexGrid
    Private tip As New ToolTip
    Private lastRow As Integer = -1, lastCol As Integer = -1

    Public Sub New(ByVal grid As C1FlexGrid)
        Me.grid = grid
    End Sub

    Private Sub grid_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles grid.MouseMove
        If grid.MouseRow = lastRow And grid.MouseCol = lastCol Then Exit Sub
        lastRow = grid.MouseRow : lastCol = grid.MouseCol
        Dim note As CellNote = Nothing
        If lastRow > 0 And lastCol >= 0 Then note = TryCast(grid.GetCellRange(lastRow, lastCol).UserData, CellNote)
        If note Is Nothing Then
            tip.Hide(grid)
        Else
            tip.ToolTipTitle = note.Task
            tip.Show(note.Text, grid, e.X + 12, e.Y + 12)
        End If
    End Sub
End Class
