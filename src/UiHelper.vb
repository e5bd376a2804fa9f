Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Public Module UiHelper
    ''' <summary>
    ''' 按钮里的图片按比例缩放到刚好装进按钮（按钮不再改变尺寸）
    ''' </summary>
    Public Sub ScaleButtonImageToFit(btn As Button, Optional padding As Integer = 4)
        If btn.Image Is Nothing Then Exit Sub
        Try
            ' Math.Max keeps both limits at least 1, so a button smaller than twice the padding
            ' still gives a valid bitmap size.
            Dim maxW = Math.Max(1, btn.ClientSize.Width - padding * 2)
            Dim maxH = Math.Max(1, btn.ClientSize.Height - padding * 2)

            Dim ratio = CSng(btn.Image.Width) / CSng(btn.Image.Height)
            Dim newW = maxW
            Dim newH = Math.Max(1, CInt(maxW / ratio))
            ' If fitting the width makes it too tall, fit the height instead. Example: a 200x100
            ' image in a 100x40 client with padding 4 becomes 64x32.
            If newH > maxH Then
                newH = maxH
                newW = Math.Max(1, CInt(maxH * ratio))
            End If

            Dim bmp As New Bitmap(newW, newH)
            Using g = Graphics.FromImage(bmp)
                g.InterpolationMode = InterpolationMode.HighQualityBicubic
                g.DrawImage(btn.Image, New Rectangle(0, 0, newW, newH))
            End Using
            btn.Image = bmp
            btn.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the grid's current row in its bound table (Mono's grid drops only its own row on
    ''' RemoveAt), and makes the row now at its place, or else the last one, current. The current
    ''' cell is cleared first: Mono's grid keeps a current cell without a column when the last row
    ''' is deleted, and the next DataSource then fails on it.
    ''' </summary>
    Public Sub DeleteCurrentRow(grid As DataGridView)
        Dim rowIndex = grid.CurrentRow.Index
        Dim rowToDelete = CType(grid.CurrentRow.DataBoundItem, DataRowView)
        grid.CurrentCell = Nothing
        rowToDelete.Delete()
        If grid.Rows.Count > 1 Then grid.CurrentCell = grid.Rows(Math.Min(rowIndex, grid.Rows.Count - 2)).Cells(0)
    End Sub

    ''' <summary>
    ''' Mono's Cells(i) = cell inserts the cell instead of replacing the one there, so on Mono that
    ''' one is taken out first. .NET replaces it, and refuses to remove a cell of a grid's row.
    ''' </summary>
    Public Sub MakeRoomForCell(row As DataGridViewRow, index As Integer)
        If Type.GetType("Mono.Runtime") IsNot Nothing Then row.Cells.RemoveAt(index)
    End Sub

End Module
