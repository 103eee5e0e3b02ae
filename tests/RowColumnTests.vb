''' <summary>
''' Checks the row and column commands of the grid form: go to line, replicate, insert and delete
''' rows, sums, column and ID inserts, column delete, sorting, column replicate and convert, column
''' sum, group by, bulk update and plot. Tests set the current cell and queue replies with Answer
''' before clicking a menu item. SortDescending, GroupBy and Plot build the shared inputs, and Plot
''' stores what the plot form held in a frmPlotSeen before the form closes.
''' </summary>
<Collection("UI")>
Public Class RowColumnTests
    <Fact> Sub GoToLineMovesToRowOrSaysInvalid()
        Run(Sub(g)
                Load(g)
                Answer("3>OK")
                g.mnuGoLine.PerformClick()
                Assert.Equal(2, g.dgv.CurrentCell.RowIndex)
                Assert.Equal("Line # 3", g.ToolStripStatusLabel1.Text)
                Dim seen = Answer("9>OK", "OK")
                g.mnuGoLine.PerformClick()
                Assert.Equal("Alert: Invalid line #", seen(1))
            End Sub)
    End Sub

    <Fact> Sub ReplicateInsertAndDeleteRows()
        Run(Sub(g)
                Load(g)
                g.dgv.CurrentCell = g.dgv(0, 1)
                ' Replicate appends a copy of the current row at the end and moves to it, at index
                ' 4.
                g.mnuRowDuplicate.PerformClick()
                Assert.Equal("Ann,Bob,Cid,Dan,Bob", Cells(g, 0))
                Assert.Equal(4, g.dgv.CurrentCell.RowIndex)
                g.dgv.CurrentCell = g.dgv(0, 1)
                ' Insert places an empty row above the current one.
                g.mnuInsertRow.PerformClick()
                Assert.Equal("Ann,,Bob,Cid,Dan,Bob", Cells(g, 0))
                g.dgv.ClearSelection()
                g.dgv.Rows(1).Selected = True
                Dim seen = Answer("Yes")
                ' The confirmation states the number of selected rows.
                g.mnuDeleteRows.PerformClick()
                Assert.Equal("Confirm row delete: Do you want to delete 1 row(s)?", seen(0))
                Assert.Equal("Ann,Bob,Cid,Dan,Bob", Cells(g, 0))
                Assert.Equal("Showing 5 rows", g.ToolStripStatusLabel1.Text)
                Assert.True(g.FileContentChanged)
            End Sub)
    End Sub

    ' Two clicks on a column's header sort the grid by it, descending.
    Private Sub SortDescending(g As TextGrid.frmTextGrid, column As Integer)
        For i = 1 To 2
            ' Row index -1 addresses the header cell, and the second click reverses the first
            ' sort.
            Raise(g.dgv, "OnColumnHeaderMouseClick", New DataGridViewCellMouseEventArgs(column, -1, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
        Next
    End Sub

    <Fact> Sub ReplicateAndInsertOnASortedGridTakeTheCurrentRow()
        Run(Sub(g)
                Load(g)
                SortDescending(g, 1)
                ' After the sort, grid row 0 is a Dan row (Rome), not row 0 of dt.
                g.dgv.CurrentCell = g.dgv(0, 0)
                g.mnuRowDuplicate.PerformClick()
                ' The copy goes to the end of dt, at index 4, and becomes the current grid row.
                Assert.Equal("Dan,Rome,5", String.Join(",", g.dt.Rows(4).ItemArray))
                Assert.Same(g.dt.Rows(4), CType(g.dgv.CurrentRow.DataBoundItem, DataRowView).Row)
                g.dgv.CurrentCell = g.dgv(0, 0)
                g.mnuInsertRow.PerformClick()
                g.mnuColClearSort.PerformClick()
                ' With the sort cleared, dt order shows the blank row inserted before Dan, where
                ' the current row was, and Dan's copy at the end.
                Assert.Equal("Ann,Bob,Cid,,Dan,Dan", Cells(g, 0))
            End Sub)
    End Sub

    <Fact> Sub SumLeftAndSumAboveSkipText()
        Run(Sub(g)
                Load(g, "a,b,c,d" & vbLf & "1,y,2.5,z" & vbLf & "4,5,,6" & vbLf & "x,,," & vbLf)
                g.dgv.CurrentCell = g.dgv(3, 0)
                ' Row 0 adds 1 and 2.5 and skips y, which gives 3.5.
                g.mnuSumLeft.PerformClick()
                Assert.Equal("3.5", g.dgv(3, 0).Value)
                g.dgv.CurrentCell = g.dgv(0, 2)
                ' Column 0 adds 1 and 4 above row 2, which gives 5.
                g.mnuSumAbove.PerformClick()
                Assert.Equal("5", g.dgv(0, 2).Value)
            End Sub)
    End Sub

    <Fact> Sub InsertColumnsIdAndDeleteColumn()
        Run(Sub(g)
                Load(g)
                Answer("n1,n2>OK")
                ' The two names add two columns, five in all.
                g.mnuInsertColumn.PerformClick()
                Assert.Equal(5, g.FieldCount)
                Answer("Yes")
                ' The _ID column goes at index 5 and is numbered from 1.
                g.mnuInsertID.PerformClick()
                Assert.Equal("1,2,3,4", Cells(g, 5))
                Assert.True(g.FileContentChanged)
                Dim seen = Answer("Yes", "OK")
                ' A second _ID insert is refused with a message.
                g.mnuInsertID.PerformClick()
                Assert.Equal("ID insert error: _ID field already exists.", seen(1))
                g.dgv.CurrentCell = g.dgv(1, 0)
                Answer("Yes")
                ' Deleting City moves Amount to index 1.
                g.mnuDeleteColumn.PerformClick()
                Assert.Equal({"Name", "Amount", "n1", "n2", "_ID"}, g.dgv.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.Name))
                Assert.Equal("10,x,20.5,5", Cells(g, 1))
            End Sub)
    End Sub

    <Fact> Sub InsertColumnWithAnExistingNameStillSavesAFileThatLoads()
        Run(Sub(g)
                Dim file = Load(g)
                Dim seen = Answer("Extra,City>OK", "OK")
                g.mnuInsertColumn.PerformClick()
                ' Extra was added before City failed as a duplicate, so the table has four columns
                ' that save and reload.
                Assert.Equal("Insert column error: A column named 'City' already belongs to this DataTable.", seen(1))
                g.mnuFileSave.PerformClick()
                Assert.Equal({"Name,City,Amount,Extra", "Ann,Oslo,10,"}, IO.File.ReadAllLines(file).Take(2))
                g.mnuFileReload.PerformClick()
                Assert.Equal({"Name", "City", "Amount", "Extra"}, g.dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
                Assert.Equal("Ann,Bob,Cid,Dan", Cells(g, 0))
            End Sub)
    End Sub

    <Fact> Sub HeaderClickSortsAndClearSortRestoresOrder()
        Run(Sub(g)
                Load(g)
                SortDescending(g, 1)
                Assert.Equal("Rome,Paris,Oslo,oslo", Cells(g, 1))
                ' Clearing the sort brings back the load order.
                g.mnuColClearSort.PerformClick()
                Assert.Equal("Oslo,Paris,oslo,Rome", Cells(g, 1))
            End Sub)
    End Sub

    <Fact> Sub ReplicateColumnCopiesValuesToTarget()
        Run(Sub(g)
                Load(g)
                g.dgv.CurrentCell = g.dgv(1, 0)
                ' Yes confirms the copy and Amount names the target, so City's values overwrite
                ' Amount.
                Answer("Yes", "Amount>OK")
                g.mnuColReplicate.PerformClick()
                Assert.Equal("Oslo,Paris,oslo,Rome", Cells(g, 2))
                Assert.True(g.FileContentChanged)
            End Sub)
    End Sub

    <Fact> Sub ConvertToNumberAddsNumericCopy()
        Run(Sub(g)
                Load(g)
                g.dgv.CurrentCell = g.dgv(2, 0)
                Answer("Yes")
                g.mnuColConvNum.PerformClick()
                Assert.Equal(GetType(Decimal), g.dt.Columns("Amount_#_").DataType)
                ' The new Decimal column is named Amount_#_, and the text x becomes 0. FieldCount
                ' counts the new column, giving 4.
                Assert.Equal({10D, 0D, 20.5D, 5D}, From r As DataRow In g.dt.Rows Select r("Amount_#_"))
                Assert.Equal(4, g.FieldCount)
            End Sub)
    End Sub

    <Fact> Sub ColumnSumShowsAndCopiesTotalOrSaysWhy()
        Run(Sub(g)
                Load(g, "a,b" & vbLf & "1,2.5" & vbLf & "3,4" & vbLf)
                ' Four replies: column b with its OK, then zz, which is not a column, with its OK.
                Dim seen = Answer("b>OK", "OK", "zz>OK", "OK")
                g.mnuColumnSum.PerformClick()
                ' The sum is 2.5 + 4 = 6.5, which is also put on the clipboard.
                Assert.Equal("Column Sum: Sum of b = 6.5" & vbCrLf & "Value copied to clipboard", seen(1))
                Assert.Equal("6.5", Clipboard.GetText())
                g.mnuColumnSum.PerformClick()
                Assert.Equal("ArgumentException: Column not found!", seen(3))
                Load(g)
                seen = Answer("Amount>OK", "OK")
                g.mnuColumnSum.PerformClick()
                ' Amount holds the text x, so the sum fails with a cast message.
                Assert.Equal("InvalidCastException: Column values cannot be converted to numbers!", seen(1))
            End Sub)
    End Sub

    ''' <summary>
    ''' Builds a reply that picks the group and sum columns in the input form and runs it.
    ''' </summary>
    Private Function GroupBy(column As String, sum As String) As Action(Of Form)
        Return Sub(f)
                   Dim input = CType(f, TextGrid.frmGrpByInput)
                   input.cboGrpBy.SelectedItem = column
                   input.cboSumCol.SelectedItem = sum
                   input.btnRun.PerformClick()
               End Sub
    End Function

    <Fact> Sub GroupBySumsAndCountsPerGroup()
        Run(Sub(g)
                Load(g, "k,v,w" & vbLf & "a,1,2" & vbLf & "b,2,x" & vbLf & "a,3.5,1" & vbLf)
                Dim groups As String = Nothing
                Dim seen = Answer(GroupBy("k", "w"), "OK")
                g.mnuGroupBy.PerformClick()
                ' Summing w reaches the text x in group b and reports the failed conversion.
                Assert.Equal("Group by sum/count error: Conversion from string ""x"" to type 'Double' is not valid.", seen(1))
                seen = Answer(GroupBy("k", "v"), New Action(Of Form)(Sub(f)
                                                                           ' Each result row is joined as group, sum and count.
                                                                           groups = String.Join(";", From r As DataGridViewRow In CType(f, TextGrid.frmGrpBy).dgvGB.Rows Select String.Join(",", From c As DataGridViewCell In r.Cells Select c.Value))
                                                                           f.Close()
                                                                       End Sub))
                g.mnuGroupBy.PerformClick()
                ' Group a sums 1 + 3.5 = 4.5 over 2 rows, b has 2 over 1 row, and the total row
                ' has 6.5 over 3 rows.
                Assert.Equal("a,4.5,2;b,2,1;_ TOTAL _,6.5,3", groups)
                ' Choosing the same column twice is refused, and the last reply closes the input
                ' form.
                seen = Answer(GroupBy("k", "k"), "OK", New Action(Of Form)(Sub(f) f.Close()))
                g.mnuGroupBy.PerformClick()
                Assert.Equal("Group by column error: Columns must not be same!", seen(1))
            End Sub)
    End Sub

    <Fact> Sub BulkUpdateSetsColumnWhereConditionHolds()
        Run(Sub(g)
                Load(g)
                Dim seen = Answer(New Action(Of Form)(Sub(f)
                                                          Dim b = CType(f, TextGrid.frmBulkUpdate)
                                                          b.txtColumn.Text = "City"
                                                          b.txtColumnValue.Text = "X"
                                                          ' The where text is a row filter expression, so only
                                                          ' Bob's and Dan's City become X.
                                                          b.txtWhere.Text = "Name IN ('Bob', 'Dan')"
                                                          b.btnRun.PerformClick()
                                                      End Sub), "OK")
                g.mnuColumnBulkUpdate.PerformClick()
                Assert.Equal("Bulk update: Column values updated.", seen(1))
                Assert.Equal("Oslo,X,oslo,X", Cells(g, 1))
                Assert.True(g.FileContentChanged)
            End Sub)
    End Sub

    ''' <summary>
    ''' Sets the current cell to the column and opens the plot. Inside the reply it records the
    ''' title and points and paints once onto an off-screen bitmap, so the paint code runs with
    ''' those points.
    ''' </summary>
    Private Function Plot(g As TextGrid.frmTextGrid, column As Integer) As frmPlotSeen
        Dim seen As New frmPlotSeen
        g.dgv.CurrentCell = g.dgv(column, 0)
        Answer(New Action(Of Form)(Sub(f)
                                       Dim p = CType(f, TextGrid.frmPlot)
                                       seen.Title = p.Text
                                       seen.Points = p.Points.ToList()
                                       Using bmp As New Bitmap(p.ClientSize.Width, p.ClientSize.Height), gr = Graphics.FromImage(bmp)
                                           Raise(p, "OnPaint", New PaintEventArgs(gr, p.ClientRectangle))
                                       End Using
                                       p.Close()
                                   End Sub))
        g.mnuPlot.PerformClick()
        Return seen
    End Function

    ''' <summary>
    ''' Keeps what Plot read, since the form is closed before Plot returns.
    ''' </summary>
    Private Class frmPlotSeen
        Public Title As String
        Public Points As List(Of Double)
    End Class

    <Fact> Sub PlotTakesTheColumnsNumbersInRowOrder()
        Run(Sub(g)
                Load(g)
                Dim seen = Plot(g, 2)
                Assert.Equal("Amount", seen.Title)
                ' Bob's x is left out and the other numbers keep row order. The City column gives
                ' no points at all.
                Assert.Equal({10.0, 20.5, 5.0}, seen.Points)
                Assert.Empty(Plot(g, 1).Points)
            End Sub)
    End Sub
End Class
