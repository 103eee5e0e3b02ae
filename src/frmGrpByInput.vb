''' <summary>
''' Offers the columns of frmTextGrid's grid for a group-by choice and a sum/count choice, and
''' rejects a missing or identical pair. It then calls frmTextGrid.GroupBySumCount on the shared
''' table and opens frmGrpBy modally only when that call returns "OK". The form closes after every
''' run or cancel, but stays open after a validation failure so the user can choose again.
''' </summary>
Public Class frmGrpByInput
    Private Sub frmGrpByInput_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cboGrpBy.Items.Clear()
        cboSumCol.Items.Clear()
        ' Both lists get the same names, so the equality check in btnRun_Click is what stops one
        ' column being picked twice.
        For i = 0 To frmTextGrid.dgv.Columns.Count - 1
            cboGrpBy.Items.Add(frmTextGrid.dgv.Columns(i).Name)
            cboSumCol.Items.Add(frmTextGrid.dgv.Columns(i).Name)

        Next
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnRun_Click(sender As Object, e As EventArgs) Handles btnRun.Click
        If cboGrpBy.SelectedItem Is Nothing OrElse cboSumCol.SelectedItem Is Nothing Then
            MessageBox.Show("Select both columns!", "Group by column error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim grpBy, sumCount As String
        grpBy = cboGrpBy.SelectedItem.ToString
        sumCount = cboSumCol.SelectedItem.ToString
        If grpBy = sumCount Then
            MessageBox.Show("Columns must not be same!", "Group by column error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim results As String
        results = frmTextGrid.GroupBySumCount(frmTextGrid.dt, grpBy, sumCount)
        If results = "OK" Then
            ' ShowDialog blocks, so this form closes only after the results window is dismissed.
            frmGrpBy.ShowDialog()
            Me.Close()
        Else
            ' Any result other than "OK" closes the form without showing results.
            Me.Close()
        End If
    End Sub
End Class
