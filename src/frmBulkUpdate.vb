''' <summary>
''' Sets one column to the entered text in every row of frmTextGrid's shared table that matches the
''' entered filter expression. It reports success or any exception in a message box and closes
''' itself either way.
''' </summary>
Public Class frmBulkUpdate
    Private Sub btnRun_Click(sender As Object, e As EventArgs) Handles btnRun.Click
        Try
            Dim colName, val, valWhere As String
            colName = Trim(txtColumn.Text)
            val = Trim(txtColumnValue.Text)
            valWhere = Trim(txtWhere.Text)

            ' An empty filter selects every row. A malformed expression throws and is handled by
            ' the Catch below.
            Dim filteredRows() As DataRow = frmTextGrid.dt.Select(valWhere)
            For Each filterRow In filteredRows
                ' The value is assigned as a string, so a column type that cannot take it throws
                ' partway through the loop.
                filterRow.Item(colName) = val
            Next filterRow
            ' Commits the edits so each row's state returns to Unchanged.
            frmTextGrid.dt.AcceptChanges()
            MessageBox.Show("Column values updated.", "Bulk update", MessageBoxButtons.OK, MessageBoxIcon.Information)
            frmTextGrid.FileContentChanged = True
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Bulk update error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub

    Private Sub frmBulkUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtColumn.Text = ""
        txtColumnValue.Text = ""
        txtWhere.Text = ""

    End Sub
End Class
