''' <summary>
''' Displays the grouped results held in frmTextGrid.dtGroupBy in a grid with three sized and
''' aligned columns, and empties that shared table when the form closes.
''' </summary>
Public Class frmGrpBy
    Private Sub frmGrpBy_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing on close leaves the shared table empty for the next grouping run.
        frmTextGrid.dtGroupBy.Clear()
        dgvGB.DataSource = frmTextGrid.dtGroupBy

    End Sub

    Private Sub frmGrpBy_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dgvGB.EnableHeadersVisualStyles = False
        dgvGB.ColumnHeadersDefaultCellStyle.BackColor = Color.LightYellow
        dgvGB.RowHeadersWidth = 20
        dgvGB.DataSource = frmTextGrid.dtGroupBy

        ' The fixed indexes assume the bound table has at least three columns; fewer would throw
        ' here.
        dgvGB.Columns(0).Width = 140
        dgvGB.Columns(1).Width = 100
        dgvGB.Columns(2).Width = 60
        dgvGB.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgvGB.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvGB.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub
End Class
