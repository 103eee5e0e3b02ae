Imports System.Threading

''' <summary>
''' Covers the file handling of the grid form: start-up settings, loading by extension, the command
''' line, open, new, save, save as, reload, close and quit, conversion to pipe-delimited files,
''' format files and auto-save. Most tests use Load, which loads the given text as a file with the
''' given extension and returns its path. Starts runs the built program under mono as a separate
''' process and uses xdotool to look for its window title.
''' </summary>
<Collection("UI")>
Public Class FileTests
    <Fact> Sub StartSizesWindowAndGridFontFromConfig()
        Run(Sub(g)
                ' Window size and grid font come from the config at start-up.
                Assert.Equal(New Size(900, 600), g.Size)
                Assert.Equal("Courier New", g.dgv.Font.OriginalFontName)
                Assert.Equal(9.0F, g.dgv.Font.Size)
                Assert.True(g.dgv.ColumnHeadersDefaultCellStyle.Font.Bold)
            End Sub)
    End Sub

    <Fact> Sub LoadsCsvPdvAndRefusesOtherExtensions()
        Run(Sub(g)
                Load(g)
                Assert.Equal({"Name", "City", "Amount"}, g.dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
                Assert.Equal("Ann,Bob,Cid,Dan", Cells(g, 0))
                Assert.Equal("Showing 4 rows", g.ToolStripStatusLabel1.Text)
                ' In a .pdv file only the pipe separates fields, so 1,5 stays a single value.
                Load(g, "a|b" & vbLf & "1,5|2" & vbLf, ".pdv")
                Assert.Equal("|", g.Delim)
                Assert.Equal("1,5", Cells(g, 0))
                Dim seen = Answer("OK")
                ' An unsupported extension shows a message and leaves the grid as it was. The
                ' message can come after Load returns, so the pump waits until it has been seen.
                Load(g, "x,y" & vbLf & "1,2" & vbLf, ".dat")
                Pump(Function() seen.Count = 1)
                Assert.Equal("Wrong file: Unsupported file extension", seen(0))
                Assert.Equal("1,5", Cells(g, 0))
                ' Extensions are matched without regard to case.
                Dim upper = Load(g, "x,y" & vbLf & "3,4" & vbLf, ".CSV")
                Assert.Equal("3", Cells(g, 0))
                g.mnuFileSave.PerformClick()
                Assert.Equal("Grid data saved in " & upper, g.ToolStripStatusLabel1.Text)
            End Sub)
    End Sub

    ' Starts the program from its folder, as the README does, and waits for a window of that title.
    Private Function Starts(args As String, title As String) As Boolean
        ' The quotes keep the space in the exe name inside one argument, and the working directory
        ' is the binaries' folder.
        Dim info As New ProcessStartInfo("mono", """Text Grid.exe"" " & args) With {.WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory, .UseShellExecute = False}
        Using p = Process.Start(info)
            Try
                ' Polls up to 150 times, 200 ms apart (about 30 seconds), for a window whose name
                ' matches the title.
                For i = 1 To 150
                    Dim search = Process.Start(New ProcessStartInfo("xdotool", "search --name """ & title & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                    ' xdotool prints window ids when it finds a match and nothing otherwise, so
                    ' any output counts as found.
                    Dim found = search.StandardOutput.ReadToEnd().Trim() <> ""
                    search.WaitForExit()
                    If found Then Return True
                    Thread.Sleep(200)
                Next
                Return False
            Finally
                ' The program is killed whether or not the window appeared, so no run is left
                ' behind.
                p.Kill()
            End Try
        End Using
    End Function

    <Fact> Sub CommandLineLoadsFileOrRefusesWrongCount()
        Dim pdv = Temp(".pdv", "a|b" & vbLf & "1|2" & vbLf)
        ' With a single file argument, the file loads and its path appears in the title.
        Assert.True(Starts("""" & pdv & """", "Text Grid : " & pdv))
        Dim txt = Temp(".txt", "a;b" & vbLf)
        Assert.True(Starts("""" & txt & """ ; 1", "Text Grid : " & txt))
        ' Two bare words are an argument count the program refuses, and it opens an Argument error
        ' window.
        Assert.True(Starts("a b", "Argument error"))
    End Sub

    <Fact> Sub OpenDetectsDelimiter()
        Run(Sub(g)
                ' The space inside b c stays in one field, so tab is chosen as the delimiter.
                Dim tsv = Temp(".tsv", "a" & vbTab & "b c" & vbLf & "1" & vbTab & "2" & vbLf)
                Answer(tsv & ">Open")
                g.mnuFileOpen.PerformClick()
                Assert.Equal(vbTab, g.Delim)
                Assert.Equal({"a", "b c"}, g.dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
            End Sub)
    End Sub

    <Fact> Sub NewGridHasTypedColumns()
        Run(Sub(g)
                ' The new-grid prompt takes the column names separated by commas.
                Answer("Id,Note>OK")
                g.mnuFileNew.PerformClick()
                Assert.Equal({"Id", "Note"}, g.dgv.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.Name))
                Assert.Equal(0, g.dt.Rows.Count)
                Assert.Equal("Text Grid : [Untitled]", g.Text)
            End Sub)
    End Sub

    <Fact> Sub SaveWritesHeaderAndRowsAndSaveAsRefusesOtherTypes()
        Run(Sub(g)
                Dim file = Load(g)
                g.dgv(0, 0).Value = "Ada"
                g.mnuFileSave.PerformClick()
                ' Save writes the header first and then each row in order with commas, and it
                ' clears the changed flag.
                Assert.Equal({"Name,City,Amount", "Ada,Oslo,10", "Bob,Paris,x", "Cid,oslo,20.5", "Dan,Rome,5"}, IO.File.ReadAllLines(file))
                Assert.False(g.FileContentChanged)
                Dim target = file & ".pdv"
                Answer(target & ">Save")
                ' Save As to a .pdv path writes the file and makes it the current file name.
                g.mnuFileSaveAs.PerformClick()
                Assert.Equal("Name,City,Amount", IO.File.ReadAllLines(target)(0))
                Assert.Equal(target, g.FileName)
                Dim seen = Answer(file & ".md>Save", "OK")
                g.mnuFileSaveAs.PerformClick()
                Assert.Equal("SaveFile error: Invalid file type.", seen(1))
                Assert.False(IO.File.Exists(file & ".md"))
                ' A blank last line has one field; the header keeps every column.
                file = Load(g, Sample & vbLf)
                g.mnuFileSave.PerformClick()
                Assert.Equal("Name,City,Amount", IO.File.ReadAllLines(file)(0))
            End Sub)
    End Sub

    <Fact> Sub ReloadReadsFileAgainAndNoHeaderTakesFirstLineAsData()
        Run(Sub(g)
                Dim file = Load(g)
                IO.File.WriteAllText(file, "Name,City,Amount" & vbLf & "Eve,Bern,1" & vbLf)
                g.mnuFileReload.PerformClick()
                Assert.Equal("Eve", Cells(g, 0))
                g.mnuNoHeader.PerformClick()
                Assert.Equal({"fld1", "fld2", "fld3"}, g.dgv.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.Name))
                Assert.Equal("Name,Eve", Cells(g, 0))
            End Sub)
    End Sub

    <Fact> Sub CloseAndQuitAskToSaveChangesFirst()
        Run(Sub(g)
                Load(g)
                g.dgv(0, 0).Value = "Ada"
                ' After answering Yes to the save question, the grid is still bound to the same
                ' table dt.
                Dim seen = Answer("Yes")
                g.mnuFileClose.PerformClick()
                Assert.Equal("Confirm: Do you want to save changes?", seen(0))
                Assert.Same(g.dt, g.dgv.DataSource)
                Answer("Yes")
                ' Quitting with Yes leaves the form visible even after the pause.
                g.mnuFileQuit.PerformClick()
                Pump(ms:=300)
                Assert.True(g.Visible)
                ' Answering No drops the changes: the grid is unbound and the file name cleared.
                Answer("No")
                g.mnuFileClose.PerformClick()
                Assert.Null(g.dgv.DataSource)
                Assert.Null(g.FileName)
                ' With no grid, Bold and Width have no cell to act on and do nothing.
                g.mnuCellFormatBold.PerformClick()
                g.mnuColumnWidth.PerformClick()
            End Sub)
    End Sub

    <Fact> Sub ConvertsCsvAndTsvToPdv()
        Run(Sub(g)
                ' The output loses the quotes around the fields.
                Dim csv = Temp(".csv", """a"",""b"",3" & vbLf)
                ' The replies are the file to open, the target to save and OK for the closing
                ' message.
                Dim seen = Answer(csv & ">Open", csv & ".pdv>Save", "OK")
                g.mnuCSVtoPDV.PerformClick()
                Assert.Equal("a|b|3", IO.File.ReadAllLines(csv & ".pdv")(0))
                Dim tsv = Temp(".tsv", "a" & vbTab & """b""" & vbLf)
                seen = Answer(tsv & ">Open", tsv & ".pdv>Save", "OK")
                g.mnuTSVtoPDV.PerformClick()
                Assert.Equal("a|b", IO.File.ReadAllLines(tsv & ".pdv")(0))
                Assert.Equal("TSV to PDV: TSV converted to PDV", seen(2))
                ' Cancelling the open dialog stops the conversion, though a file was picked before.
                seen = Answer("Cancel", New Action(Of Form)(Sub(f) f.Close()))
                g.mnuCSVtoPDV.PerformClick()
                Assert.Equal("CSV open error: Please select a valid CSV file.", seen(1))
            End Sub)
    End Sub

    <Fact> Sub FormatSaveAndLoadRestoreColourAndBold()
        Run(Sub(g)
                Dim file = Load(g)
                g.dgv.CurrentCell = g.dgv(1, 0)
                g.GreenToolStripMenuItem.PerformClick()
                g.dgv.CurrentCell = g.dgv(2, 1)
                g.mnuCellFormatBold.PerformClick()
                ' The .gfm file is written beside the data file. The green cell at column 1, row 0
                ' appears as 0,1, row first, followed by its font style and colour.
                g.mnuFileFormatSave.PerformClick()
                Assert.Contains("0,1,Regular,LawnGreen", IO.File.ReadAllText(file & ".gfm"))
                g.mnuClearBackColor.PerformClick()
                Assert.NotEqual(Color.LawnGreen, g.dgv(1, 0).Style.BackColor)
                ' Loading the format file restores both the colour and the bold cell.
                g.mnuFileFormatLoad.PerformClick()
                Assert.Equal("Format loaded", g.ToolStripStatusLabel1.Text)
                Assert.Equal(Color.LawnGreen, g.dgv(1, 0).Style.BackColor)
                Assert.True(g.dgv(2, 1).Style.Font.Bold)
            End Sub)
    End Sub

    <Fact> Sub AutoSaveSavesChangedFileOnTimer()
        Run(Sub(g)
                Dim file = Load(g)
                g.chkAutoSave.Checked = True
                Assert.True(g.Timer1.Enabled)
                Assert.Equal(30000, g.Timer1.Interval)
                g.dgv(0, 3).Value = "Don"
                Assert.Equal(Color.Orange, g.pixSave.BackColor)
                ' The interval is cut to 50 ms so the tick comes during the test, and the green
                ' indicator shows that the save ran.
                g.Timer1.Interval = 50
                Pump(Function() g.pixSave.BackColor = Color.LimeGreen)
                g.chkAutoSave.Checked = False
                Assert.False(g.Timer1.Enabled)
                Assert.Equal("Don,Rome,5", IO.File.ReadAllLines(file)(4))
            End Sub)
    End Sub
End Class
