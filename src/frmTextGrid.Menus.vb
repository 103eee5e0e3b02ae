' Menu and key handlers for the grid form, acting on the table dt, its view dv and the grid dgv
' that shows them. Edits that change data, such as cell changes, row or column deletes and the _ID
' column, mark the content as changed so a later save knows about it. Filters and deletes
' recompute the row total into gTotal and show it in the first status label, while the second
' status label stays visible only while a filter set here is in force. Find, header, ID and
' list-of-values loops call Application.DoEvents on each pass so the form keeps painting during
' long runs. The CSV and TSV converters work on files alone and never touch the loaded grid.
Imports System.IO

Partial Public Class frmTextGrid
    Inherits System.Windows.Forms.Form

    Private Sub mnuHelpHow_Click(sender As Object, e As EventArgs) Handles mnuHelpHow.Click
        Try
            ' Process.Start on an .html path opens it with the program the system has for that
            ' file type; a missing file or no handler lands in the Catch.
            Process.Start(Path.GetDirectoryName(Application.ExecutablePath) & "\TextGridHelp.html")
        Catch ex As Exception
            MessageBox.Show("Failed to load TextGridHelp.html file", "Help error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub mnuFindHighlight_Click(sender As Object, e As EventArgs) Handles mnuFindHighlight.Click
        Try
            ' A cancelled box returns an empty string, which fails the two-character minimum below
            ' and ends the search with nothing highlighted.
            Dim myFind As String = InputBox("Find word/s to search for" & vbNewLine & "Warning: This could be VERY SLOW operation if dataset having more than few hundred rows!", "Find & Highlight")
            If Len(myFind) < 2 Then
                Return
            End If
            ToolStripStatusLabel1.Text = "Searching..."

            ' The empty new row, whose cell values are Nothing, is skipped. It is the last grid row
            ' while user row-adding is on.
            For row As Integer = 0 To DataRowCount() - 1
                For col As Integer = 0 To dgv.Columns.Count - 1
                    ' Both sides are upper-cased and compared as text, so a search for "ab"
                    ' matches a cell holding "Cab". A DBNull cell gives an empty string from
                    ' ToString and never matches. Matching cells stay yellow until the grid is
                    ' rebound by the clear-colour handler.
                    If InStr(dgv.Rows(row).Cells(col).Value.ToString().ToUpper(), myFind.ToUpper(), CompareMethod.Text) > 0 Then
                        dgv.Rows(row).Cells(col).Style.BackColor = Color.Yellow
                    End If
                Next
                ' Lets the status label repaint and the form respond between rows; without it the
                ' window would freeze until the whole grid was scanned.
                Application.DoEvents()
                ToolStripStatusLabel1.Text = "Searching row " & (row + 1).ToString()
            Next
            ToolStripStatusLabel1.Text = "Searching finished"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Find & Highlight error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ToolStripStatusLabel1.Text = "Searching failed"
        End Try
    End Sub

    Private Sub dgv_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv.CellValueChanged
        ' Every committed cell edit marks the file as changed, however small the edit.
        SetContentChanged(True)
    End Sub

    Private Sub mnuShowRowNum_Click(sender As Object, e As EventArgs) Handles mnuShowRowNum.Click
        Dim i As Integer = 0
        For Each row As DataGridViewRow In dgv.Rows
            ' Header text is the 1-based position, so the first row shows "1". The loop covers
            ' every grid row, the new row included, and numbers follow the current sort, so they
            ' must be rerun after sorting.
            dgv.Rows(i).HeaderCell.Value = (row.Index + 1).ToString()
            i = i + 1
            Application.DoEvents()
        Next
    End Sub

    Private Sub mnuClearBackColor_Click(sender As Object, e As EventArgs) Handles mnuClearBackColor.Click
        ' Dropping and restoring the binding makes the grid rebuild its rows, which discards
        ' per-cell styles such as the yellow set by Find & Highlight.
        dgv.DataSource = Nothing
        dgv.DataSource = dt

        For col As Integer = 0 To dgv.Columns.Count - 1
            For i As Integer = 1 To 2
                ' Only rows 1 and 2 are tested, and the bound check stops a short table from
                ' throwing. If either value is numeric the whole column is right-aligned; a
                ' new-row cell holds Nothing and is not numeric.
                If i < dgv.Rows.Count AndAlso IsNumeric(dgv.Rows(i).Cells(col).Value) Then
                    dgv.Columns(col).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End If
            Next
        Next

        ' The trailing new row is left out, as row deletion does. The filter and show-all
        ' handlers count dv.Count instead.
        gTotal = DataRowCount()
        ToolStripStatusLabel1.Text = "Showing " & gTotal & " rows"
    End Sub

    Private Sub mnuShowAll_Click(sender As Object, e As EventArgs) Handles mnuShowAll.Click
        ToolStripStatusLabel1.Text = "Showing all..."
        ' Nothing removes the row filter of dt's view, the one the grid shows.
        SetRowFilter(Nothing)

        ' dv.Count is taken after the filter is cleared, so it counts every row of the view.
        gTotal = dv.Count
        ToolStripStatusLabel1.Text = "Showing " & gTotal & " rows"
        ' Hiding this label signals that no filter is in force; the filter handler shows it again.
        ToolStripStatusLabel2.Visible = False
    End Sub

    Private Sub mnuColumnWidth_Click(sender As Object, e As EventArgs) Handles mnuColumnWidth.Click
        Try
            ' With no current cell this throws, and the empty Catch below ends the handler
            ' silently.
            Dim col As Integer = dgv.CurrentCell.ColumnIndex

            ' Width must be 50 to 500 inclusive, and the box offers 100 as the default. Other
            ' numbers, a cancel or text that is no number leave the width unchanged.
            Dim colWidth As Integer = InputBox("Enter desired column width [50-500]", "Column width", 100)
            ' Example: entering 250 sets the width to 250, while 30 or 600 returns here and the
            ' width stays as it was.
            If colWidth < 50 Or colWidth > 500 Then
                Return
            End If
            dgv.Columns(col).Width = colWidth
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuColumnSum_Click(sender As Object, e As EventArgs) Handles mnuColumnSum.Click
        Try
            ' The name must match a grid column name; an unknown name makes Cells(coln) throw
            ' ArgumentException, reported as "Column not found!".
            Dim coln As String = InputBox("Enter column name", "Column sum", "")
            If coln = "" Then
                Return
            End If

            Dim tot As Double = 0.0
            Dim s As Double

            Dim j As Integer = 0
            ' Every grid row is summed, including the new row, whose Nothing value converts to 0.
            ' A DBNull or non-numeric text cell makes the Double assignment throw
            ' InvalidCastException, which abandons the sum and shows the conversion message.
            For j = 0 To dgv.Rows.Count - 1
                s = dgv.Rows(j).Cells(coln).Value
                tot = tot + s
                Application.DoEvents()
            Next
            ' The total is copied before the message box appears, so it is on the clipboard even
            ' if the box is dismissed at once.
            Clipboard.SetText(tot)

            MessageBox.Show("Sum of " & coln & " = " & tot.ToString & vbNewLine & "Value copied to clipboard", "Column Sum", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As System.InvalidCastException
            MessageBox.Show("Column values cannot be converted to numbers!", "InvalidCastException", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As System.ArgumentException
            MessageBox.Show("Column not found!", "ArgumentException", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Column sum error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub mnuGroupBy_Click(sender As Object, e As EventArgs) Handles mnuGroupBy.Click
        frmGrpByInput.ShowDialog()
    End Sub

    Private Sub mnuFilter_Click(sender As Object, e As EventArgs) Handles mnuFilter.Click
        Try
            ' The text is handed unchanged to SetRowFilter, so its syntax is that of a DataView
            ' row filter, for example Age > 30 AND City = 'Paris'.
            Dim flt As String = InputBox("Enter filter statement" & vbNewLine & "using SQL syntax", "Filter", "")
            If flt = "" Then
                Return
            End If

            ToolStripStatusLabel1.Text = "Filtering..."
            ' Lets the "Filtering..." text paint before the filter runs, which can take a while on
            ' a large table.
            Application.DoEvents()
            SetRowFilter(flt)

            ' The total is the number of rows left in the view after filtering, not the table
            ' size.
            gTotal = dv.Count
            ToolStripStatusLabel1.Text = "Showing " & gTotal & " rows"
            ToolStripStatusLabel2.Visible = True
        Catch ex As System.Data.SyntaxErrorException
            ' A malformed expression lands here, leaving the status reading "Filtering failed".
            MessageBox.Show("Syntax error in filter expression!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ToolStripStatusLabel1.Text = "Filtering failed"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Filter error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ToolStripStatusLabel1.Text = "Filtering failed"
        End Try
    End Sub

    Private Sub mnuReorderColumn_Click(sender As Object, e As EventArgs) Handles mnuReorderColumn.Click
        MessageBox.Show("To re-arrange/re-order columns, simply drag column headers to required position." & vbNewLine, "Re arrange columns", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    Private Sub mnuSort_Click(sender As Object, e As EventArgs) Handles mnuSort.Click
        MessageBox.Show("Clicking on column header toggles sorting of rows in ascending or descending order." & _
                        vbNewLine & vbNewLine & "Sorting is by ALPHABETICAL order, not numeric.", _
                        "Sort", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    Private Sub mnuGoLine_Click(sender As Object, e As EventArgs) Handles mnuGoLine.Click
        Try
            ' The text converts implicitly to Integer; non-numeric text throws a cast error and
            ' falls into the "Invalid line #" message.
            Dim ln As Integer = InputBox("Enter line # where you want to go to", "Line?")
            ' Line numbers are 1-based, so 5 selects grid row index 4; 0 or a number past the last
            ' row throws and shows the same message.
            dgv.CurrentCell = dgv.Rows(ln - 1).Cells(0)
            ToolStripStatusLabel1.Text = "Line # " & ln
        Catch ex As Exception
            MessageBox.Show("Invalid line #", "Alert", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub mnuReadOnly_Click(sender As Object, e As EventArgs) Handles mnuReadOnly.Click
        MakeReadOnly(True)
    End Sub

    Private Sub mnuReadWrite_Click(sender As Object, e As EventArgs) Handles mnuReadWrite.Click
        MakeReadOnly(False)
    End Sub

    Private Sub mnuInsertColumn_Click(sender As Object, e As EventArgs) Handles mnuInsertColumn.Click
        Try
            Dim myCol As String = InputBox("Enter column names separated by comma", "Column names?")
            If myCol = "" Then
                Return
            End If
            ' Names are split on commas without trimming, so spaces around a comma become part of
            ' the name. If a name already exists, Add throws. Names added earlier in the loop stay
            ' in dt and are counted in FieldCount.
            Dim cols As String() = myCol.Split(","c)

            For i = 0 To cols.Count - 1
                dt.Columns.Add(cols(i), GetType(String))
                FieldCount = FieldCount + 1
            Next
            ' Reassigning the data source makes the grid pick up the added String columns.
            dgv.DataSource = dt
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Insert column error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub mnuColumnBulkUpdate_Click(sender As Object, e As EventArgs) Handles mnuColumnBulkUpdate.Click
        frmBulkUpdate.ShowDialog()
    End Sub

    Private Sub mnuCSVtoPDV_Click(sender As Object, e As EventArgs) Handles mnuCSVtoPDV.Click
        Try
            OpenFileDialog1.Filter = "CSV files|*.csv"
            ' Clearing the name first means a cancelled dialog leaves it empty, which the Else
            ' branch treats as no file chosen.
            OpenFileDialog1.FileName = ""
            Dim sf As String = ""

            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                sf = OpenFileDialog1.FileName
            Else
                If OpenFileDialog1.FileName = "" Then
                    MessageBox.Show("Please select a valid CSV file.", "CSV open error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return
                End If
            End If

            SaveFileDialog1.Filter = "Pipe Delimited Values (*.pdv)|*.pdv"
            Dim df As String = ""
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                df = SaveFileDialog1.FileName

                ' Replacement order matters: quoted-comma-quoted first, then comma-quote, then
                ' quote-comma, then any leftover quote. Example: "a","b",c becomes a|b",c, then
                ' a|b|c after the next step. Commas between unquoted fields or inside quoted text
                ' stay commas.
                Dim txt As String = My.Computer.FileSystem.ReadAllText(sf).Replace(ControlChars.Quote & "," & ControlChars.Quote, "|")
                txt = txt.Replace("," & ControlChars.Quote, "|")
                txt = txt.Replace(ControlChars.Quote & ",", "|")
                txt = txt.Replace(ControlChars.Quote, "")
                ' False overwrites any existing target file rather than appending to it.
                My.Computer.FileSystem.WriteAllText(df, txt, False)
                MessageBox.Show("CSV converted to PDV", "CSV to PDV", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Please provide a valid PDV target file.", "PDV save error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "CSV to PDV", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub mnuDeleteRows_Click(sender As Object, e As EventArgs) Handles mnuDeleteRows.Click
        Try
            If MessageBox.Show("Do you want to delete " & dgv.SelectedRows.Count & " row(s)?", "Confirm row delete", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                ' Deleting the row's view item deletes the matching row in dt, which the grid
                ' follows. (Mono's Rows.Remove only drops the grid line and leaves dt as it was.)
                For Each row As DataGridViewRow In dgv.SelectedRows
                    CType(row.DataBoundItem, DataRowView).Delete()
                Next
                ' The total is recounted from the table after the deletes, so it reflects the rows
                ' still present.
                gTotal = DataRowCount()
                SetContentChanged(True)
                ToolStripStatusLabel1.Text = "Showing " & gTotal & " rows"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Remove rows", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub mnuDeleteColumn_Click(sender As Object, e As EventArgs) Handles mnuDeleteColumn.Click
        Try
            Dim col As Integer = dgv.CurrentCell.ColumnIndex
            If MessageBox.Show("Do you want to delete column [" & dgv.Columns(col).Name & "]?", "Confirm column delete", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                ' The same index removes the column from both the grid and dt, so it relies on the
                ' grid column index matching the table column position. Dragging headers changes
                ' only the display order, not this index.
                dgv.Columns.RemoveAt(col)
                dt.Columns.RemoveAt(col)
                FieldCount = FieldCount - 1
                SetContentChanged(True)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Delete column", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub mnuFileSave_Click(sender As Object, e As EventArgs) Handles mnuFileSave.Click
        ' Saves to the name of the file that is currently loaded; no Save As dialog is shown.
        SaveFile(FileName)
    End Sub

    Private Sub mnuTSVtoPDV_Click(sender As Object, e As EventArgs) Handles mnuTSVtoPDV.Click
        Try
            OpenFileDialog1.Filter = "TSV files|*.tsv"
            OpenFileDialog1.FileName = ""
            Dim sf As String = ""

            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                sf = OpenFileDialog1.FileName
            Else
                If OpenFileDialog1.FileName = "" Then
                    MessageBox.Show("Please select a valid TSV file.", "TSV open error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return
                End If
            End If

            SaveFileDialog1.Filter = "Pipe Delimited Values (*.pdv)|*.pdv"
            Dim df As String = ""
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                df = SaveFileDialog1.FileName

                ' Each tab becomes a pipe and every quote character is removed, so quotes inside
                ' values are lost too.
                Dim txt As String = My.Computer.FileSystem.ReadAllText(sf).Replace(vbTab, "|")
                txt = txt.Replace(ControlChars.Quote, "")
                My.Computer.FileSystem.WriteAllText(df, txt, False)
                MessageBox.Show("TSV converted to PDV", "TSV to PDV", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Please provide a valid PDV target file.", "PDV save error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "TSV to PDV", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub mnuCopyValueHeader_Click(sender As Object, e As EventArgs) Handles mnuCopyValueHeader.Click
        Try
            Dim col As Integer = dgv.CurrentCell.ColumnIndex
            Dim i As Integer = 0
            For Each row As DataGridViewRow In dgv.Rows
                ' Each row header takes the text of that row's value in the current column. The
                ' new row holds Nothing, so ToString throws there and the empty Catch ends the
                ' loop after every data row is done.
                dgv.Rows(i).HeaderCell.Value = dgv.Rows(i).Cells(col).Value.ToString()
                i = i + 1
                Application.DoEvents()
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub AllCellsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AllCellsToolStripMenuItem.Click
        dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub

    Private Sub NoneToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NoneToolStripMenuItem.Click
        dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
    End Sub

    Private Sub DisplayedCellsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DisplayedCellsToolStripMenuItem.Click
        dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
    End Sub

    Private Sub WordWrapToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WordWrapToolStripMenuItem.Click
        ' Wrapping is switched on only here; no handler in this class switches it back off.
        dgv.DefaultCellStyle.WrapMode = DataGridViewTriState.True
    End Sub

    Private Sub DisplayedCellsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DisplayedCellsToolStripMenuItem1.Click
        ' Row heights then fit wrapped text in the visible rows; the Revert handler sets the mode
        ' back to None.
        dgv.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
    End Sub

    Private Sub RevertToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RevertToolStripMenuItem.Click
        dgv.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
    End Sub

    Private Sub mnuInsertID_Click(sender As Object, e As EventArgs) Handles mnuInsertID.Click
        Try
            ' Answering No returns before anything is added, so neither dt nor the grid changes.
            If MessageBox.Show("This option will insert sequential numbers to a new column named _ID." & vbNewLine & "This may take some time for very large data set." & vbNewLine & " Do you want to proceed?", "Add ID?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                Return
            End If

            ' A second run throws DuplicateNameException here, before any numbering, and shows
            ' "_ID field already exists.".
            dt.Columns.Add("_ID", GetType(Long))
            ' The grid column is looked up before the rebind below, so it relies on the bound grid
            ' creating the column as soon as dt gains it.
            dgv.Columns("_ID").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgv.DataSource = dt
            FirstLineHeader = 1

            FieldCount = FieldCount + 1
            Dim i As Integer = 0
            For Each row As DataGridViewRow In dgv.Rows
                ' The new-row line has no table row behind it, so its cell can't be set.
                If row.IsNewRow Then Exit For
                ' Numbers start at 1 and follow the grid's current display order, so with a sort
                ' active _ID records that order. Example: three rows receive 1, 2 and 3.
                dgv.Rows(i).Cells("_ID").Value = i + 1
                i = i + 1
                Application.DoEvents()
            Next
            FileContentChanged = True
        Catch ex As System.Data.DuplicateNameException
            MessageBox.Show("_ID field already exists.", "ID insert error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ID add error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub mnuFilterGlobal_Click(sender As Object, e As EventArgs) Handles mnuFilterGlobal.Click
        Try
            Dim myFind As String = InputBox("Enter string to find", "Global Filter")
            ' Short input is rejected with a warning before FilterGlobally runs; a cancelled box
            ' gives an empty string and lands here too.
            If Len(myFind) < 2 Then
                MessageBox.Show("At least 2 characters are required", "Global Filter", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If
            FilterGlobally(myFind)
        Catch ex As System.Data.SyntaxErrorException
            MessageBox.Show("Syntax error in global filter expression!", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ToolStripStatusLabel1.Text = "Filtering failed"
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Global Filter error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ToolStripStatusLabel1.Text = "Filtering failed"
        End Try
    End Sub

    Private Sub mnuFindReplace_Click(sender As Object, e As EventArgs) Handles mnuFindReplace.Click
        frmReplace.ShowDialog()
    End Sub

    Private Sub dgv_KeyDown(sender As Object, e As KeyEventArgs) Handles dgv.KeyDown
        Try
            If e.KeyCode = Keys.F3 Then
                ' The list grid is emptied first so values from an earlier F3 press do not pile
                ' up.
                frmLOV.dgvLOV.Rows.Clear()

                ' CStr of DBNull throws, so a null value in any row is listed as "??". The cells
                ' themselves are left as they are.
                ' Distinct keeps values in first-seen order, following the grid's current sort and
                ' filter.
                Dim ar As String() = (From row As DataGridViewRow In dgv.Rows Let v = row.Cells(dgv.CurrentCell.ColumnIndex).Value Select If(IsDBNull(v), "??", CStr(v))).Distinct().ToArray()
                For i As Integer = 0 To ar.Count - 1
                    ' Values are added one at a time with DoEvents between them, so the form keeps
                    ' painting while a long list fills.
                    frmLOV.dgvLOV.Rows.Add(ar(i))
                    Application.DoEvents()
                Next

                ' The list is shown modally, so grid keys wait until it closes.
                frmLOV.ShowDialog()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "List of value showing error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub mnuLOV_Click(sender As Object, e As EventArgs) Handles mnuLOV.Click
        Try
            MessageBox.Show("Pressing F3 on a cell will display list of distinct column values." & _
                            vbNewLine & "This may take a long time if data volume is high.", _
                            "List of Values", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnuUndo_Click(sender As Object, e As EventArgs) Handles mnuUndo.Click
        Dim lns As String = "Grid" & vbNewLine & _
                            "========" & vbNewLine & _
                            "While editing a cell, by pressing [Esc] you can cancel the update (before leaving the cell)" & vbNewLine & _
                            "No other Undo operation is supported." & vbNewLine & _
                            "If you perform any unintended operation, you can re-open the last saved version of the file." & _
                            vbNewLine & vbNewLine & "Text" & vbNewLine & "========" & vbNewLine & "Use Ctrl+Z for undo."
        ' The handler only shows guidance; no undo of grid edits is done anywhere in this class.
        MessageBox.Show(lns, "Undo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

End Class
