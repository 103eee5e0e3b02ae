''' <summary>
''' Exercises the edit and view menus of the grid form: font, find and highlight, replace, the
''' filters, row headers, formatting, sizing and read-only mode. Each test queues dialog replies
''' with Answer before clicking the menu item that opens the dialogs. The list that Answer returns
''' is then read for the messages shown, so a reply's position must match the order in which the
''' dialogs appear. Cells joins the values of one column for comparison, and Replace builds a reply
''' that fills in and runs the replace form.
''' </summary>
<Collection("UI")>
Public Class EditViewTests
    <Fact> Sub FontAppliesToGridAndIsStoredInConfig()
        Run(Sub(g)
                ' The config file is read by a relative name below, so the working directory is
                ' moved to the binaries' folder first.
                Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
                Load(g)
                Dim started = g.dgv.Font
                Answer(New Action(Of Form)(Sub(f)
                                               ' The size list in the font dialog has no name to
                                               ' reach it by, so it is found as the list box whose
                                               ' items include 12.
                                               Dim size = Find(Of ListBox)(f).First(Function(l) l.Items.Cast(Of Object).Any(Function(i) i.ToString() = "12"))
                                               size.SelectedIndex = size.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString() = "12")
                                               Find(Of Button)(f).First(Function(b) b.Text = "OK").PerformClick()
                                           End Sub))
                g.mnuFont.PerformClick()
                Assert.Equal(12.0F, g.dgv.Font.Size)
                Dim cell = g.dgv(0, 0).InheritedStyle.Font
                ' The grid font and the cells' inherited font must agree in both name and size.
                Assert.Equal({g.dgv.Font.Name, "12"}, {cell.Name, cell.Size.ToString()})
                Dim config = IO.File.ReadAllText("Text Grid.exe.config")
                ' The chosen font is stored in the program's config under the keys fontsize and
                ' font.
                Assert.Contains("key=""fontsize"" value=""12""", config)
                Assert.Contains("key=""font"" value=""" & g.dgv.Font.Name & """", config)
                ' The grid font and the default cell style are both put back, so later tests in
                ' the collection see the original font.
                g.dgv.Font = started
                g.dgv.DefaultCellStyle.Font = started
            End Sub)
    End Sub

    <Fact> Sub FindHighlightMarksMatchingCellsYellow()
        Run(Sub(g)
                Load(g)
                ' A search for the single letter o must leave Oslo in row 0 unmarked.
                Answer("o>OK")
                g.mnuFindHighlight.PerformClick()
                Assert.NotEqual(Color.Yellow, g.dgv(1, 0).Style.BackColor)
                Answer("OSLO>OK")
                g.mnuFindHighlight.PerformClick()
                ' OSLO marks Oslo in row 0 and oslo in row 2, so matching ignores case. Paris in
                ' row 1 is compared with itself here and checked separately on the next line.
                Assert.Equal({Color.Yellow, g.dgv(1, 1).Style.BackColor, Color.Yellow}, {g.dgv(1, 0), g.dgv(1, 1), g.dgv(1, 2)}.Select(Function(c) c.Style.BackColor))
                Assert.NotEqual(Color.Yellow, g.dgv(1, 1).Style.BackColor)
            End Sub)
    End Sub

    ''' <summary>
    ''' Builds a reply that types the search text, sets Bergen as the replacement and runs the
    ''' replace form.
    ''' </summary>
    Private Function Replace(find As String) As Action(Of Form)
        Return Sub(f)
                   Dim r = CType(f, TextGrid.frmReplace)
                   r.txtFind.Text = find
                   r.txtReplace.Text = "Bergen"
                   r.btnRun.PerformClick()
               End Sub
    End Function

    <Fact> Sub ReplaceChangesMatchingCellsAndMarksFileChanged()
        Run(Sub(g)
                Load(g)
                ' The replace reply comes first, and OK dismisses the count message that follows,
                ' which is seen(1).
                Dim seen = Answer(Replace("oslo"), "OK")
                g.mnuFindReplace.PerformClick()
                ' Searching for lower-case oslo replaces both Oslo and oslo, while the Name column
                ' stays as it was.
                Assert.Equal("Bergen,Paris,Bergen,Rome", Cells(g, 1))
                Assert.Equal("Ann,Bob,Cid,Dan", Cells(g, 0))
                Assert.Equal("Find & Replace: 2 cell(s) changed.", seen(1))
                Assert.True(g.FileContentChanged)
                ' An orange save indicator marks unsaved changes.
                Assert.Equal(Color.Orange, g.pixSave.BackColor)
            End Sub)
    End Sub

    <Fact> Sub ReplaceWithEmptyFindChangesNothing()
        Run(Sub(g)
                Load(g)
                ' The third reply closes the replace form once the warning has been dismissed.
                Dim seen = Answer(Replace(""), "OK", New Action(Of Form)(Sub(f) f.Close()))
                g.mnuFindReplace.PerformClick()
                Assert.Equal("Find & Replace: Enter the text to find.", seen(1))
                Assert.Equal("Oslo,Paris,oslo,Rome", Cells(g, 1))
                Assert.False(g.FileContentChanged)
            End Sub)
    End Sub

    <Fact> Sub HelpMessagesShow()
        Run(Sub(g)
                ' Each help item shows one message, and the title of each message is the part
                ' before its first colon.
                Dim seen = Answer("OK", "OK", "OK", "OK", "OK", "OK")
                For Each item In {g.mnuUndo, g.mnuCopyPaste, g.mnuSort, g.mnuLOV, g.mnuReorderColumn, g.mnuCellEdit}
                    item.PerformClick()
                Next
                Assert.Equal({"Undo", "Copy", "Sort", "List of Values", "Re arrange columns", "Cell edit"}, seen.Select(Function(s) s.Split(":"c)(0)))
            End Sub)
    End Sub

    <Fact> Sub RowNumbersAndColumnValuesGoToRowHeaders()
        Run(Sub(g)
                Load(g)
                g.mnuShowRowNum.PerformClick()
                ' The numbers run from 1 to 5 because the new-row line gets a header too.
                Assert.Equal("1,2,3,4,5", String.Join(",", From r As DataGridViewRow In g.dgv.Rows Select r.HeaderCell.Value))
                g.dgv.CurrentCell = g.dgv(1, 0)
                ' The values of the current column, City, are copied into the row headers. The
                ' check leaves out the new row.
                g.mnuCopyValueHeader.PerformClick()
                Assert.Equal("Oslo,Paris,oslo,Rome", String.Join(",", From r As DataGridViewRow In g.dgv.Rows Where Not r.IsNewRow Select r.HeaderCell.Value))
            End Sub)
    End Sub

    <Fact> Sub ClearCellFormattingDropsColoursAndKeepsAlignment()
        Run(Sub(g)
                ' The data is one header and one row, so the status line counts 1 row.
                Load(g, "a,b" & vbLf & "x,1" & vbLf)
                g.dgv(0, 0).Style.BackColor = Color.Yellow
                g.mnuClearBackColor.PerformClick()
                Assert.True(g.dgv(0, 0).Style.BackColor.IsEmpty)
                Assert.Equal("Showing 1 rows", g.ToolStripStatusLabel1.Text)
                Load(g)
                g.mnuClearBackColor.PerformClick()
                ' After clearing, Amount stays right-aligned and City still has no alignment, so
                ' the clear removes colours only.
                Assert.Equal(DataGridViewContentAlignment.MiddleRight, g.dgv.Columns(2).DefaultCellStyle.Alignment)
                Assert.Equal(DataGridViewContentAlignment.NotSet, g.dgv.Columns(1).DefaultCellStyle.Alignment)
            End Sub)
    End Sub

    <Fact> Sub FitAutosizeAndWidthChangeTheGrid()
        Run(Sub(g)
                Load(g)
                ' Smart fit sizes rows to the displayed cells and turns on text wrapping.
                g.mnuViewSmartFit.PerformClick()
                Assert.Equal(DataGridViewAutoSizeRowsMode.DisplayedCells, g.dgv.AutoSizeRowsMode)
                Assert.Equal(DataGridViewTriState.True, g.dgv.DefaultCellStyle.WrapMode)
                g.AllCellsToolStripMenuItem.PerformClick()
                Assert.Equal(DataGridViewAutoSizeColumnsMode.AllCells, g.dgv.AutoSizeColumnsMode)
                g.DisplayedCellsToolStripMenuItem.PerformClick()
                Assert.Equal(DataGridViewAutoSizeColumnsMode.DisplayedCells, g.dgv.AutoSizeColumnsMode)
                ' None resets column autosizing first, and Revert all then puts row sizing back to
                ' None.
                g.NoneToolStripMenuItem.PerformClick()
                g.mnuViewRevertAll.PerformClick()
                Assert.Equal(DataGridViewAutoSizeRowsMode.None, g.dgv.AutoSizeRowsMode)
                g.DisplayedCellsToolStripMenuItem1.PerformClick()
                Assert.Equal(DataGridViewAutoSizeRowsMode.DisplayedCells, g.dgv.AutoSizeRowsMode)
                g.RevertToolStripMenuItem.PerformClick()
                Assert.Equal(DataGridViewAutoSizeRowsMode.None, g.dgv.AutoSizeRowsMode)
                g.dgv.CurrentCell = g.dgv(1, 0)
                ' A width of 200 is applied. The reply of 20 on the next click and the Cancel
                ' after it both leave the width at 200.
                Answer("200>OK")
                g.mnuColumnWidth.PerformClick()
                Assert.Equal(200, g.dgv.Columns(1).Width)
                Answer("20>OK")
                g.mnuColumnWidth.PerformClick()
                Assert.Equal(200, g.dgv.Columns(1).Width)
                Answer("Cancel")
                g.mnuColumnWidth.PerformClick()
                Assert.Equal(200, g.dgv.Columns(1).Width)
            End Sub)
    End Sub

    <Fact> Sub ReadOnlyAndReadWriteSwitchEditing()
        Run(Sub(g)
                Dim file = Load(g)
                ' Read-only mode removes the new-row line, so only the four data rows remain.
                g.mnuReadOnly.PerformClick()
                Assert.True(g.dgv.ReadOnly)
                Assert.Equal(4, g.dgv.Rows.Count)
                ' With no new-row line, the last row is still saved, counted and searched.
                g.mnuFileSave.PerformClick()
                Assert.Equal(5, IO.File.ReadAllLines(file).Length)
                g.mnuFileReload.PerformClick()
                Assert.Equal("Showing 4 rows", g.ToolStripStatusLabel1.Text)
                Answer("Rome>OK")
                g.mnuFindHighlight.PerformClick()
                Assert.Equal(Color.Yellow, g.dgv(1, 3).Style.BackColor)
                Assert.False(g.mnuColumnBulkUpdate.Enabled)
                Assert.Equal(Color.LightPink, g.dgv.ColumnHeadersDefaultCellStyle.BackColor)
                ' Read-write turns editing back on, enables inserts again and checks its own menu
                ' item.
                g.mnuReadWrite.PerformClick()
                Assert.False(g.dgv.ReadOnly)
                Assert.True(g.mnuInsertColumn.Enabled)
                Assert.True(g.mnuReadWrite.Checked)
            End Sub)
    End Sub

    <Fact> Sub FilterShowsMatchingRowsAndShowAllClearsIt()
        Run(Sub(g)
                Load(g)
                ' Comparison ignores case, so City = 'Oslo' also keeps Cid's oslo, and Amount =
                ' '5' keeps Dan.
                Answer("City = 'Oslo' OR Amount = '5'>OK")
                g.mnuFilter.PerformClick()
                Assert.Equal("Ann,Cid,Dan", Cells(g, 0))
                Assert.Equal("Showing 3 rows", g.ToolStripStatusLabel1.Text)
                Assert.True(g.ToolStripStatusLabel2.Visible)
                ' The malformed expression produces an error message, and the second reply
                ' dismisses it.
                Dim seen = Answer("City = = 1>OK", "OK")
                g.mnuFilter.PerformClick()
                Assert.Equal("Error: Syntax error in filter expression!", seen(1))
                ' Show all clears the filter, brings back all four rows and hides the second
                ' status label.
                g.mnuShowAll.PerformClick()
                Assert.Equal("Ann,Bob,Cid,Dan", Cells(g, 0))
                Assert.Equal("Showing 4 rows", g.ToolStripStatusLabel1.Text)
                Assert.False(g.ToolStripStatusLabel2.Visible)
            End Sub)
    End Sub

    <Fact> Sub ShowAllBringsBackRowsAfterAFilterThatMatchedNone()
        Run(Sub(g)
                Load(g)
                g.mnuShowAll.PerformClick()
                Assert.Equal("Showing 4 rows", g.ToolStripStatusLabel1.Text)
                g.dgv.CurrentCell = g.dgv(0, 1)
                ' A cell edit is left open while the filters run.
                g.dgv.BeginEdit(True)
                ' Three replies: a filter that matches no row, a malformed filter, and OK for the
                ' error that the malformed one raises.
                Answer("City = 'Nowhere'>OK", "City = = 1>OK", "OK")
                g.mnuFilter.PerformClick()
                ' The pause lets the first filter settle before the next click.
                Pump(ms:=300)
                g.mnuFilter.PerformClick()
                g.mnuShowAll.PerformClick()
                Pump(ms:=300)
                ' The grid, the status line and the table dt all hold four rows again, so no row
                ' was lost from dt.
                Assert.Equal({"Ann,Bob,Cid,Dan", "Showing 4 rows", "4"}, {Cells(g, 0), g.ToolStripStatusLabel1.Text, g.dt.Rows.Count.ToString()})
                Answer("zz>OK")
                g.mnuFilterGlobal.PerformClick()
                Pump(ms:=300)
                Answer("os>OK")
                g.mnuFilterGlobal.PerformClick()
                Pump(ms:=300)
                ' zz matches nothing and os keeps Ann and Cid, while dt still has all four rows,
                ' so filtering hides rows without deleting them.
                Assert.Equal({"Ann,Cid", "4"}, {Cells(g, 0), g.dt.Rows.Count.ToString()})
            End Sub)
    End Sub

    <Fact> Sub GlobalFilterKeepsRowsHoldingTextAnywhere()
        Run(Sub(g)
                Load(g)
                ' Upper-case OS matches both Oslo and oslo anywhere in a row.
                Answer("OS>OK")
                g.mnuFilterGlobal.PerformClick()
                Assert.Equal("Ann,Cid", Cells(g, 0))
                Dim seen = Answer("a>OK", "OK")
                ' A single character is refused, and the earlier result stays in place.
                g.mnuFilterGlobal.PerformClick()
                Assert.Equal("Global Filter: At least 2 characters are required", seen(1))
                Assert.Equal("Ann,Cid", Cells(g, 0))
                ' An _ID first column is left out of the search.
                Load(g, "_ID,Name" & vbLf & "1,Bob" & vbLf & "2,Ann" & vbLf)
                Answer("bo>OK")
                g.mnuFilterGlobal.PerformClick()
                ' Column 1 is Name here, since _ID is column 0, and only Bob's row is left.
                Assert.Equal("Bob", Cells(g, 1))
            End Sub)
    End Sub

    <Fact> Sub LiveFilterFollowsTyping()
        Run(Sub(g)
                ' The extra row holds an apostrophe, which the typed text must match as plain
                ' data.
                Load(g, Sample & "Eve,O'Hare,1" & vbLf)
                g.mnuLiveFilter.PerformClick()
                ' The live filter is the My.Forms default instance, and changing its text box
                ' filters the grid straight away.
                Dim search = TextGrid.My.MyProject.Forms.frmSeach
                Assert.True(search.Visible)
                search.txtSearch.Text = "os"
                Assert.Equal("Ann,Cid", Cells(g, 0))
                Assert.Equal("Showing 2 rows", g.ToolStripStatusLabel1.Text)
                ' An empty text gives every row back.
                search.txtSearch.Text = ""
                Assert.Equal("Showing 5 rows", g.ToolStripStatusLabel1.Text)
                ' The quote in o'h is matched literally, so only Eve's row stays.
                search.txtSearch.Text = "o'h"
                Assert.Equal("Eve", Cells(g, 0))
                ' Closing the search form leaves the last filter applied.
                search.Close()
                Assert.Equal("Eve", Cells(g, 0))
            End Sub)
    End Sub

    <Fact> Sub F3ListsDistinctColumnValues()
        Run(Sub(g)
                ' Fay's line has only a name, so her City is null. Rows 0 and 5 are Ann's row and
                ' Fay's row.
                Load(g, Sample & "Eve,Oslo,1" & vbLf & "Fay" & vbLf)
                Dim values As String = Nothing
                ' Null values are listed as "??" and left in their cells, also the current one.
                For Each row In {0, 5}
                    ' F3 is raised on a non-null City cell and on the null one, and the list must
                    ' be the same both times.
                    g.dgv.CurrentCell = g.dgv(1, row)
                    Answer(New Action(Of Form)(Sub(f)
                                                   values = String.Join(",", From r As DataGridViewRow In TextGrid.My.MyProject.Forms.frmLOV.dgvLOV.Rows Select r.Cells(0).Value)
                                                   f.Close()
                                               End Sub))
                    Raise(g.dgv, "OnKeyDown", New KeyEventArgs(Keys.F3))
                    ' Eve's Oslo is listed only once, while Oslo and oslo are listed apart, so the
                    ' distinct values here keep case.
                    Assert.Equal("Oslo,Paris,oslo,Rome,??,", values)
                Next
                Assert.True(IsDBNull(g.dt.Rows(5)("City")))
                Assert.False(g.FileContentChanged)
            End Sub)
    End Sub
End Class
