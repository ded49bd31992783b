''' <summary>
''' Chart of the physical, emotional and intellectual cycles over the table's seven days for the
''' person in Resl's row CurRow, drawn on a -100 to 100 scale.
''' </summary>
Public Class Chart
    Private Sub Chart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = Resl.DataGridView1(0, Resl.CurRow).Value
    End Sub

    Private Sub Chart_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        ' Days since birth, kept by Resl_Load in the row's Tag.
        Dim days As Integer = Resl.DataGridView1.Rows(Resl.CurRow).Tag
        Dim area As New Rectangle(50, 40, ClientSize.Width - 100, ClientSize.Height - 80)
        Dim periods = {23, 28, 33}
        ' Same order as the legend in Resl's Label1.
        Dim names = {"فيزيكي", "احساسي", "ادراكي"}
        Dim colors = {Color.Red, Color.Green, Color.Blue}
        Dim points(2)() As Point
        For c = 0 To 2
            points(c) = New Point(6) {}
            For i = 0 To 6
                points(c)(i) = New Point(area.Left + i * area.Width \ 6, area.Top + CInt((100 - Resl.CalculatePercent(days + i, periods(c))) * area.Height / 200))
            Next
        Next

        e.Graphics.DrawRectangle(Pens.Gray, area)
        e.Graphics.DrawLine(Pens.Black, area.Left, area.Top + area.Height \ 2, area.Right, area.Top + area.Height \ 2)
        For Each v In {100, 0, -100}
            e.Graphics.DrawString(v & "%", Font, Brushes.Black, 5, area.Top + (100 - v) * area.Height \ 200 - 6)
        Next
        For i = 0 To 6
            e.Graphics.DrawString(Resl.DataGridView1.Columns(i + 1).HeaderCell.Value, Font, Brushes.Black, points(0)(i).X - 25, area.Bottom + 8)
        Next
        For c = 0 To 2
            Using pen As New Pen(colors(c), 2)
                e.Graphics.DrawLines(pen, points(c))
            End Using
        Next
        ' Markers last, so no line covers a value's point.
        For c = 0 To 2
            Using brush As New SolidBrush(colors(c))
                For Each pt In points(c)
                    e.Graphics.FillEllipse(brush, pt.X - 3, pt.Y - 3, 7, 7)
                Next
                e.Graphics.FillRectangle(brush, area.Left + c * 100, 15, 10, 10)
            End Using
            e.Graphics.DrawString(names(c), Font, Brushes.Black, area.Left + c * 100 + 14, 13)
        Next
    End Sub
End Class
