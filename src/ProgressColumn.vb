' A grid column whose cells draw their value (0-100) as a progress bar with the percentage.
Public Class ProgressColumn
    Inherits DataGridViewColumn

    Public Sub New()
        ' Each cell the column creates is cloned from this ProgressCell template, so every cell
        ' paints as a bar.
        MyBase.New(New ProgressCell())
    End Sub
End Class

Public Class ProgressCell
    Inherits DataGridViewTextBoxCell

    Protected Overrides Sub Paint(ByVal graphics As Graphics, ByVal clipBounds As Rectangle, ByVal cellBounds As Rectangle, ByVal rowIndex As Integer, ByVal cellState As DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As DataGridViewCellStyle, ByVal advancedBorderStyle As DataGridViewAdvancedBorderStyle, ByVal paintParts As DataGridViewPaintParts)
        ' The base paints background, border and selection, but ContentForeground is masked off
        ' and an empty formatted value passed, so no plain text shows under the bar.
        MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, "", errorText, cellStyle, advancedBorderStyle, paintParts And Not DataGridViewPaintParts.ContentForeground)
        Dim p As Integer = CInt(Math.Max(0, Math.Min(100, CdblX(value))))
        Dim r As New Rectangle(cellBounds.X + 2, cellBounds.Y + 2, Math.Max(0, cellBounds.Width - 4), Math.Max(0, cellBounds.Height - 4))
        ' Integer division sizes the fill: an inner width of 96 at 37 gives 96*37\100 = 35 pixels;
        ' values are clamped first, so 150 draws a full bar marked 100%.
        graphics.FillRectangle(Brushes.LightGreen, r.X, r.Y, r.Width * p \ 100, r.Height)
        graphics.DrawRectangle(Pens.Gray, r)
        Using sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
            graphics.DrawString(p & "%", cellStyle.Font, Brushes.Black, r, sf)
        End Using
    End Sub
End Class
