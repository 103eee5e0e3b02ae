Public Class frmSeach
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        ' The grid follows the typing; closing this window leaves the last filter in place.
        frmTextGrid.FilterGlobally(txtSearch.Text)
    End Sub
End Class
