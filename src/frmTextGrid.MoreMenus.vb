' Menu, mouse and timer handlers for the text grid form act on the grid dgv and the DataTable dt
' bound to it. Column and row commands write through dgv or dt and set FileContentChanged, which
' the close handler reads before it clears the grid. FileName, Delim and FirstLineHeader are
' shared with reload, format save/load and auto-save. Handlers that use the current cell expect
' one to exist. Column and row commands report errors in a message box, while the cell-format and
' sum handlers ignore them. The auto-save checkbox switches Timer1 on or off, and each tick may
' save the file.
Imports System.IO

Partial Public Class frmTextGrid
    Inherits System.Windows.Forms.Form

    Private Sub mnuColConvNum_Click(sender As Object, e As EventArgs) Handles mnuColConvNum.Click

        Try
            Dim result As DialogResult = MessageBox.Show("When Text Grid loads data, all values are loaded as STRING - hence you cannot sort numbers correctly." _
                                                        & ControlChars.NewLine & "However, this action will copy current column to a new column as NUMBER." _
                                                        & ControlChars.NewLine & "This is temporary method as upon reloading of the data, it will be again loaded as string." _
                                                        & ControlChars.NewLine & "It is recommended that after you have done your sorting, you drop this new column." _
                                                        & ControlChars.NewLine & "+ Global filter will not run if this column exists in the grid. +" _
                                                        & ControlChars.NewLine & ControlChars.NewLine & "Proceed?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If result = DialogResult.No Then Exit Sub

            ' The new dt column shows up as the last grid column, so its grid index is taken from
            ' dt.Columns.Count - 1. For a column "Price", the new column is "Price_#_". Converting
            ' the same column twice raises a duplicate-name error, which the outer Catch shows.
            Dim CurrentColIdx = dgv.CurrentCell.ColumnIndex
            Dim CurrentColName = dgv.Columns(CurrentColIdx).Name & "_#_"
            dt.Columns.Add(CurrentColName, GetType(Decimal))
            Dim NewColIdx = dt.Columns.Count - 1
            dgv.Columns(NewColIdx).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            Dim intCtr As Integer = 0
            For Each row As DataGridViewRow In dgv.Rows
                ' The new-row line has no table row behind it, so its cell can't be set.
                If row.IsNewRow Then Exit For
                ' Each value goes through CDbl and is stored in the Decimal column. "12.5" becomes
                ' 12.5, and a value CDbl rejects becomes 0, so one bad cell doesn't stop the loop.
                Try
                    dgv.Rows(intCtr).Cells(NewColIdx).Value = CDbl(dgv.Rows(intCtr).Cells(CurrentColIdx).Value)
                Catch ex As Exception
                    dgv.Rows(intCtr).Cells(NewColIdx).Value = 0
                End Try
                intCtr = intCtr + 1
                ' DoEvents runs once per row so the form keeps repainting during a long
                ' conversion.
                Application.DoEvents()
            Next
            ' FieldCount tracks the added column. This handler doesn't set FileContentChanged.
            FieldCount = FieldCount + 1
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Convert number error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub mnuFileClose_Click(sender As Object, e As EventArgs) Handles mnuFileClose.Click
        ' If the user answers Yes, the handler returns and the grid stays loaded. Only No, or no
        ' pending change, goes on to clear the grid.
        If Me.FileContentChanged Then 'file(s) have changed
            Dim result As DialogResult = MessageBox.Show("Do you want to save changes?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = DialogResult.Yes Then
                Exit Sub
            End If
        End If
        dgv.DataSource = Nothing 'clear the form
        Me.FileContentChanged = False
        mnuFileSave.Enabled = False
        dt.DefaultView.Sort = String.Empty

        Me.FileName = Nothing
    End Sub

    Private Sub mnuColReplicate_Click(sender As Object, e As EventArgs) Handles mnuColReplicate.Click
        Try
            Dim result As DialogResult = MessageBox.Show("This action will copy all values from source column to target column." _
                                                        & ControlChars.NewLine & "If target column already has values, these will be overwritten." _
                                                        & ControlChars.NewLine & "For large dataset, this may take some time to complete." _
                                                        & ControlChars.NewLine & ControlChars.NewLine & "Proceed?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If result = DialogResult.No Then Exit Sub

            Dim StartCol = dgv.CurrentCell.ColumnIndex
            Dim SourceColHeader = dgv.Columns(StartCol).Name
            ' The target is looked up by column name in Cells(). A name that matches no column
            ' throws on the first row, so nothing is copied and the error is shown.
            Dim TargetColHeader As String = InputBox("Enter target column (must be an existing column)", "Target column?")
            Dim intCtr As Integer = 0

            ' Rows are copied in grid display order, so a sorted view copies each value across
            ' within the same row.
            For Each row As DataGridViewRow In dgv.Rows
                ' The new-row line has no table row behind it, so its cell can't be set.
                If row.IsNewRow Then Exit For
                dgv.Rows(intCtr).Cells(TargetColHeader).Value = dgv.Rows(intCtr).Cells(StartCol).Value
                intCtr = intCtr + 1
                Application.DoEvents()
            Next
            FileContentChanged = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Replicate column error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    ' The current grid row's view item holds its table row, however the view is sorted or
    ' filtered. The new-row line's item is not in dt, and gives -1.
    Private Function CurrentTableRowIndex() As Integer
        ' CurrentRow is read without a check. Callers wrap this in Try, so having no current row
        ' ends up in their Catch.
        Return dt.Rows.IndexOf(CType(dgv.CurrentRow.DataBoundItem, DataRowView).Row)
    End Function

    Private Sub mnuRowDuplicate_Click(sender As Object, e As EventArgs) Handles mnuRowDuplicate.Click
        Try
            ' On the new-row line the index -1 is refused.
            Dim idx As Integer = CurrentTableRowIndex()
            Dim drow As DataRow = dt.Rows(idx)
            ' ImportRow adds a copy of the row's values and row state at the end of dt, whatever
            ' the view's sort is.
            dt.ImportRow(drow)
            ' The selection lands on the grid row of the appended copy, wherever the sort puts it.
            dgv.CurrentCell = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) Not r.IsNewRow AndAlso CType(r.DataBoundItem, DataRowView).Row Is dt.Rows(dt.Rows.Count - 1)).Cells(0)
            FileContentChanged = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Duplicate row error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub


    Private Sub mnuCellCopyAbove_Click(sender As Object, e As EventArgs) Handles mnuCellCopyAbove.Click
        Try
            ' The row above is taken in grid display order, not table order. On the first grid row
            ' the index is -1, and the error is shown.
            dgv.CurrentCell.Value = dgv.Rows(dgv.CurrentRow.Index - 1).Cells(dgv.CurrentCell.ColumnIndex).Value
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Copy from above", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub mnuCellEdit_Click(sender As Object, e As EventArgs) Handles mnuCellEdit.Click
        MessageBox.Show("Press F2 or click and start typing to edit a cell.", "Cell edit", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub mnuColClearSort_Click(sender As Object, e As EventArgs) Handles mnuColClearSort.Click
        dt.DefaultView.Sort = String.Empty
    End Sub

    Private Sub GreenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GreenToolStripMenuItem.Click
        Try
            ' The colour is set on this one cell's Style only. Having no current cell is silently
            ' ignored, and the same holds for the other colour handlers.
            dgv.CurrentCell.Style.BackColor = Color.LawnGreen

        Catch ex As Exception
        End Try
    End Sub

    Private Sub OrangeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OrangeToolStripMenuItem.Click
        Try
            dgv.CurrentCell.Style.BackColor = Color.SandyBrown
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RedToolStripMenuItem.Click
        Try
            dgv.CurrentCell.Style.BackColor = Color.IndianRed

        Catch ex As Exception
        End Try
    End Sub

    Private Sub BlueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BlueToolStripMenuItem.Click
        Try
            dgv.CurrentCell.Style.BackColor = Color.LightBlue
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuInsertRow_Click(sender As Object, e As EventArgs) Handles mnuInsertRow.Click

        Try
            Dim row As DataRow = dt.NewRow
            ' The blank row goes in before the current row's table row, or at the end on the
            ' new-row line. Any error is ignored.
            Dim idx As Integer = CurrentTableRowIndex()
            ' For example, if the current table row is 3, the blank row goes to 3 and the old row
            ' 3 moves to 4.
            dt.Rows.InsertAt(row, If(idx < 0, dt.Rows.Count, idx))
        Catch ex As Exception
        End Try

    End Sub

    Private Sub mnuCellFormatBold_Click(sender As Object, e As EventArgs) Handles mnuCellFormatBold.Click
        Try
            FormatToggleBold(dgv)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuFileFormatSave_Click(sender As Object, e As EventArgs) Handles mnuFileFormatSave.Click
        ' The format file path is FileName with ".gfm" appended, so "data.csv" gives
        ' "data.csv.gfm". The load handler below reads the same path.
        SaveGridFormat(dgv, FileName & ".gfm")
    End Sub

    Private Sub mnuFileFormatLoad_Click(sender As Object, e As EventArgs) Handles mnuFileFormatLoad.Click
        LoadGridFormat(dgv, FileName & ".gfm")
    End Sub

    Private Sub mnuCellFormatClear_Click(sender As Object, e As EventArgs) Handles mnuCellFormatClear.Click
        Try
            ' Here x is the row and y is the column, the reverse of dgv_MouseClick.
            Dim x As Integer = dgv.CurrentCell.RowIndex
            Dim y As Integer = dgv.CurrentCell.ColumnIndex
            ' The cell gets the grid's font in regular style and a white background, which clears
            ' bold and any colour set above.
            dgv.Rows(x).Cells(y).Style.Font = New System.Drawing.Font(dgv.Font, FontStyle.Regular)
            dgv.CurrentCell.Style.BackColor = Color.White
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuSumLeft_Click(sender As Object, e As EventArgs) Handles mnuSumLeft.Click
        Try
            ' The sum returned by SumRange is written into the current cell. The string "left" or
            ' "above" picks the direction, and any error leaves the cell unchanged.
            dgv.CurrentCell.Value = SumRange(dgv, "left")
        Catch ex As Exception
        End Try

    End Sub

    Private Sub mnuSumAbove_Click(sender As Object, e As EventArgs) Handles mnuSumAbove.Click
        Try
            dgv.CurrentCell.Value = SumRange(dgv, "above")
        Catch ex As Exception
        End Try

    End Sub

    Private Sub mnuPlot_Click(sender As Object, e As EventArgs) Handles mnuPlot.Click
        Dim m = New frmPlot
        ' The plot form is shown modally and disposed as soon as it closes.
        m.ShowDialog()
        m.Dispose()
    End Sub

    Private Sub mnuLiveFilter_Click(sender As Object, e As EventArgs) Handles mnuLiveFilter.Click
        ' The search form opens modeless with this form as its owner, so filtering can go on while
        ' the grid stays usable.
        frmSeach.Show(Me)
    End Sub

    Private Sub mnuFileReload_Click(sender As Object, e As EventArgs) Handles mnuFileReload.Click

        If IsNothing(FileName) = True Then Exit Sub
        ' The reload uses the stored delimiter and header flag, so the file is parsed the same way
        ' as when it was opened.
        LoadFile(FileName, Delim, CStr(FirstLineHeader))

    End Sub

    Private Sub mnuFileNew_Click(sender As Object, e As EventArgs) Handles mnuFileNew.Click

        ' NewGrid resets the grid, and then the title is set to mark it as untitled.
        NewGrid()
        Me.Text = "Text Grid : [Untitled]"

    End Sub

    Private Sub mnuViewSmartFit_Click(sender As Object, e As EventArgs) Handles mnuViewSmartFit.Click
        ' Rows grow to fit wrapped text in the visible cells only, and columns keep their manual
        ' widths.
        dgv.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
        dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.True
    End Sub

    Private Sub mnuViewRevertAll_Click(sender As Object, e As EventArgs) Handles mnuViewRevertAll.Click
        ' Auto-sizing is turned off here, but the WrapMode set by Smart Fit stays True.
        dgv.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
    End Sub

    Private Sub dgv_MouseClick(sender As Object, e As MouseEventArgs) Handles dgv.MouseClick
        Try
            Dim x As Integer = dgv.CurrentCell.ColumnIndex
            Dim y As Integer = dgv.CurrentCell.RowIndex
            ' The mouse back button (XButton1) moves one column left and the forward button
            ' (XButton2) one column right. Going past the first or last column raises an index
            ' error, which is ignored.
            Select Case e.Button
                Case Windows.Forms.MouseButtons.XButton1
                    dgv.CurrentCell = dgv(x - 1, y)
                Case Windows.Forms.MouseButtons.XButton2
                    dgv.CurrentCell = dgv(x + 1, y)
            End Select

        Catch ex As Exception
        End Try


    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' A save happens only when FileName exists on disk and the pixSave indicator isn't
        ' LimeGreen. And evaluates both sides on every tick.
        If File.Exists(FileName) And pixSave.BackColor <> Color.LimeGreen Then
            SaveFile(FileName)
        End If
    End Sub

    Private Sub chkAutoSave_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutoSave.CheckedChanged
        ' Timer1 runs only while the box is checked, so auto-save stops as soon as it is cleared.
        If chkAutoSave.Checked = True Then
            Timer1.Enabled = True

        ElseIf chkAutoSave.Checked = False Then
            Timer1.Enabled = False

        End If

    End Sub

    Private Sub mnuNoHeader_Click(sender As Object, e As EventArgs) Handles mnuNoHeader.Click
        ' The grid is reloaded with the current delimiter and "0" as the header flag.
        LoadGrid(Me.Delim, "0")
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The Finally makes sure the base Dispose runs even if disposing the components
            ' throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
