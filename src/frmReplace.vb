''' <summary>
''' Replaces the find text in every cell of the main form's table dt, then reports how many cells
''' changed and closes. dt.Select visits all rows whatever the grid's filter, and the main form's
''' change flag is raised only when a cell was altered.
''' </summary>
Public Class frmReplace
    Private Sub btnRun_Click(sender As Object, e As EventArgs) Handles btnRun.Click
        Try
            Dim findText As String = txtFind.Text
            If findText = "" Then
                MessageBox.Show("Enter the text to find.", "Find & Replace", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Matches as Find + Highlight does: anywhere in the cell, ignoring case.
            Dim changed As Integer = 0
            For Each row As DataRow In frmTextGrid.dt.Select()
                For col As Integer = 0 To frmTextGrid.dt.Columns.Count - 1
                    Dim cell As String = row(col).ToString()
                    If InStr(cell, findText, CompareMethod.Text) > 0 Then
                        ' Matching ignores case, so "xABCx" with find "abc" and replacement "z"
                        ' gives "xzx". A cell counts once however many matches it holds.
                        row(col) = Replace(cell, findText, txtReplace.Text, , , CompareMethod.Text)
                        changed += 1
                    End If
                Next
            Next
            If changed > 0 Then frmTextGrid.SetContentChanged(True)
            MessageBox.Show(changed & " cell(s) changed.", "Find & Replace", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Find & Replace error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub
End Class
