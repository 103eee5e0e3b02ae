''' <summary>
''' Draws the main grid's current column as a line chart of its numeric cells. Load copies the
''' column name into the caption and the numbers into Points. Paint scales Points into the client
''' area inside a 40-pixel margin. Resize invalidates the form so the chart is redrawn at the new
''' size.
''' </summary>
Public Class frmPlot
    ' The numeric values of the main grid's current column, in row order.
    Friend Points As New List(Of Double)

    Private Sub frmPlot_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' With no current cell, Points stays empty and Paint shows the no-numbers message.
        If frmTextGrid.dgv.CurrentCell Is Nothing Then Exit Sub
        Dim col As Integer = frmTextGrid.dgv.CurrentCell.ColumnIndex
        Me.Text = frmTextGrid.dgv.Columns(col).Name
        ' Cells that aren't numbers are left out of the line.
        For Each row As DataGridViewRow In frmTextGrid.dgv.Rows
            If IsNumeric(row.Cells(col).Value) Then Points.Add(CDbl(row.Cells(col).Value))
        Next
    End Sub

    Private Sub frmPlot_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        If Points.Count = 0 Then
            e.Graphics.DrawString("Column " & Me.Text & " holds no numbers.", Me.Font, Brushes.Black, 20, 20)
            Exit Sub
        End If

        Dim margin As Integer = 40
        Dim w As Single = ClientSize.Width - 2 * margin
        Dim h As Single = ClientSize.Height - 2 * margin
        Dim low As Double = Points.Min()
        Dim high As Double = Points.Max()
        ' A column with one repeated value would make high - low zero and divide by zero below.
        ' Widening the range by 1 puts every point on the bottom edge.
        If high = low Then high = low + 1

        ' Points spread evenly from left to right; the lowest value sits on the bottom edge.
        Dim pts(Points.Count - 1) As PointF
        For i As Integer = 0 To Points.Count - 1
            ' A single point is centred. Otherwise point i sits at i/(n-1) of the width, so with 5
            ' points and w = 400, point 2 lands at 40 + 200.
            Dim x As Single = margin + If(Points.Count = 1, w / 2, i * w / (Points.Count - 1))
            pts(i) = New PointF(x, CSng(margin + h - (Points(i) - low) * h / (high - low)))
            e.Graphics.FillEllipse(Brushes.Blue, pts(i).X - 3, pts(i).Y - 3, 6, 6)
        Next
        e.Graphics.DrawRectangle(Pens.Gray, margin, margin, w, h)
        ' DrawLines needs at least two points.
        If pts.Length > 1 Then e.Graphics.DrawLines(Pens.Blue, pts)
        e.Graphics.DrawString(Points.Max().ToString(), Me.Font, Brushes.Black, 2, margin - 15)
        e.Graphics.DrawString(Points.Min().ToString(), Me.Font, Brushes.Black, 2, margin + h + 2)
    End Sub

    Private Sub frmPlot_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Me.Invalidate()
    End Sub
End Class
