''' <summary>
''' Drives the grid form through its cell menu, its side mouse buttons and its help menu, and checks
''' the style, the current cell or the message that each action leaves. Each test gets the form g
''' from Run. Most tests load the sample data first, so cell (1,1) is Paris, with Oslo above it.
''' </summary>
<Collection("UI")>
Public Class CellHelpTests
    <Fact> Sub MarkCopyFromAboveBoldAndClearFormat()
        Run(Sub(g)
                Load(g)
                g.dgv.CurrentCell = g.dgv(1, 1)
                Dim colours As New List(Of Color)
                ' Each colour item recolours the current cell in turn. The list records the back
                ' colour after each click, so its order must follow the item order.
                For Each item In {g.GreenToolStripMenuItem, g.OrangeToolStripMenuItem, g.RedToolStripMenuItem, g.BlueToolStripMenuItem}
                    item.PerformClick()
                    colours.Add(g.dgv(1, 1).Style.BackColor)
                Next
                Assert.Equal({Color.LawnGreen, Color.SandyBrown, Color.IndianRed, Color.LightBlue}, colours)
                ' Copy-above takes the value from row 0 of the same column, so Paris is replaced
                ' by Oslo.
                g.mnuCellCopyAbove.PerformClick()
                Assert.Equal("Oslo", g.dgv(1, 1).Value)
                g.mnuCellFormatBold.PerformClick()
                Assert.True(g.dgv(1, 1).Style.Font.Bold)
                ' A second Bold click turns bold off again, so the item works as a toggle.
                g.mnuCellFormatBold.PerformClick()
                Assert.False(g.dgv(1, 1).Style.Font.Bold)
                ' Bold is set once more so the clear that follows is seen to reset it, together
                ' with the colour, which goes to white rather than to an empty colour.
                g.mnuCellFormatBold.PerformClick()
                g.mnuCellFormatClear.PerformClick()
                Assert.False(g.dgv(1, 1).Style.Font.Bold)
                Assert.Equal(Color.White, g.dgv(1, 1).Style.BackColor)
            End Sub)
    End Sub

    <Fact> Sub MouseSideButtonsMoveOneColumn()
        Run(Sub(g)
                Load(g)
                g.dgv.CurrentCell = g.dgv(1, 1)
                ' XButton2 moves one column right. Clicking it again at column 2 keeps the cell
                ' there, because the sample has only three columns.
                Raise(g.dgv, "OnMouseClick", New MouseEventArgs(MouseButtons.XButton2, 1, 0, 0, 0))
                Assert.Equal(2, g.dgv.CurrentCell.ColumnIndex)
                Raise(g.dgv, "OnMouseClick", New MouseEventArgs(MouseButtons.XButton2, 1, 0, 0, 0))
                Assert.Equal(2, g.dgv.CurrentCell.ColumnIndex)
                ' XButton1 moves back left, and the row stays at 1.
                Raise(g.dgv, "OnMouseClick", New MouseEventArgs(MouseButtons.XButton1, 1, 0, 0, 0))
                Assert.Equal(1, g.dgv.CurrentCell.ColumnIndex)
                Assert.Equal(1, g.dgv.CurrentCell.RowIndex)
            End Sub)
    End Sub

    <Fact> Sub AboutShowsNameAndVersion()
        Run(Sub(g)
                Dim shown As String = Nothing
                ' The reply reads the About form's labels and then presses OK, so the form is shut
                ' by the time the menu click returns.
                Answer(New Action(Of Form)(Sub(f)
                                               Dim about = CType(f, TextGrid.frmAbout)
                                               shown = about.lblName.Text & " " & about.lblVersion.Text
                                               about.btnOK.PerformClick()
                                           End Sub))
                g.mnuHelpAbout.PerformClick()
                Assert.Equal("Text Grid Version " & g.ProgramVersion, shown)
                ' The About form is the My.Forms default instance, so checking that instance shows
                ' whether OK hid it.
                Assert.False(TextGrid.My.MyProject.Forms.frmAbout.Visible)
            End Sub)
    End Sub

    <Fact> Sub HowToUseOpensHelpPageBesideProgram()
        Run(Sub(g)
                ' The help page has to sit in the same folder as the test binaries.
                Assert.True(IO.File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TextGridHelp.html")))
                ' Mono refuses to hand a document to the desktop, so the program says it failed.
                Dim seen = Answer("OK")
                g.mnuHelpHow.PerformClick()
                Assert.Equal("Help error: Failed to load TextGridHelp.html file", seen(0))
            End Sub)
    End Sub
End Class
