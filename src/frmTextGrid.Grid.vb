' Loads a delimited text file into a DataTable shown in the form's DataGridView, and writes the
' grid back out with the same delimiter and header setting. LoadGrid sets the shared Delim,
' FirstLineHeader and FieldCount, and SaveGrid reads them later, so a save uses the settings of
' the last load or of NewGrid. SaveFile checks the extension and then hands over to SaveGrid.
' SetContentChanged keeps FileContentChanged and the colour of the save indicator in step. Cell
' formatting is kept in a separate text file with one line per cell, and group-by totals go into
' dtGroupBy, whose columns the Load handler creates.
Imports System
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Data
Imports System.Collections.Generic
Imports System.Windows
Imports System.Windows.Forms
Imports System.Drawing

Partial Public Class frmTextGrid
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An empty Delimiter means guess it from the first line, "!" means ask the user, and any other
    ''' value is used as given. An empty Header means the first line holds the column names, and any
    ''' other text is stored in FirstLineHeader as is. When columns are built, only the values 0 and
    ''' 1 are acted on. The file is read twice: once for the first line, which fixes FieldCount and
    ''' the column names, and once for the rows.
    ''' </summary>
    Public Sub LoadGrid(Optional ByVal Delimiter As String = "", Optional Header As String = "")

        ' Counts the lines read in the second pass, header included, so the error message can
        ' report i + 1 as the failing line.
        Dim i As Integer = 0
        Dim buffer As String()

        Try
            ' Mono's grid drops rows added to an empty bound table, so the table is filled
            ' unbound and bound again below.
            dgv.DataSource = Nothing
            ' Rows, filter and sort are reset so the new file shows in file order and unfiltered.
            dt.Rows.Clear()
            dv.RowFilter = Nothing
            dt.DefaultView.Sort = String.Empty
            If Delimiter = "" Then
                Delim = determineDelimiter(FileName)
            ElseIf Delimiter = "!" Then
                Delim = InputBox("Enter delimiter character", "Delimiter", "|")
            Else
                Delim = Delimiter
            End If
            If Header = "" Then ' first line is the header
                FirstLineHeader = 1
            Else
                FirstLineHeader = Header
            End If

            ToolStripStatusLabel1.Text = "Loading..."
            ' Only the first line is read, because Exit Do leaves after one pass. For example,
            ' "a|b|c" with "|" gives a FieldCount of 3. On an empty file the loop never runs, so
            ' FieldCount keeps its earlier value and buffer stays Nothing.
            Using sr As StreamReader = New StreamReader(FileName)
                Do While sr.Peek() <> -1
                    Dim TextLine As String = sr.ReadLine()
                    Dim NewText() As String = TextLine.Split(Delim)
                    FieldCount = NewText.Count
                    ReDim buffer(FieldCount - 1)
                    For n As Integer = 0 To FieldCount - 1
                        buffer(n) = NewText(n)
                    Next
                    Exit Do
                Loop
            End Using

            dt.Columns.Clear()
            ' With FirstLineHeader 0 the columns are named fld1, fld2 and so on; with 1 they take
            ' the header text. A repeated header name makes Columns.Add throw, and the catch below
            ' reports it.
            For j As Integer = 1 To FieldCount
                If FirstLineHeader = 0 Then
                    dt.Columns.Add("fld" & j, GetType(System.String))
                End If
                If FirstLineHeader = 1 Then
                    dt.Columns.Add(buffer(j - 1), GetType(System.String))
                End If
            Next j
            Text = "Text Grid : " & FileName
            ' BeginLoadData suspends notifications, index upkeep and constraints while rows are
            ' added. EndLoadData turns them back on.
            dt.BeginLoadData()

            i = 0
            Using sr As StreamReader = New StreamReader(FileName)
                Do While sr.Peek() <> -1
                    Dim TextLine As String = sr.ReadLine()
                    Dim NewText() As String = TextLine.Split(Delim)
                    Dim LineFieldCount As Integer = NewText.Count
                    ' Each line is split on its own, so a line with more fields than there are
                    ' columns throws in Rows.Add and is reported with its line number. A shorter
                    ' line leaves the remaining columns empty.
                    ReDim buffer(LineFieldCount - 1)
                    For n As Integer = 0 To LineFieldCount - 1
                        buffer(n) = NewText(n)
                    Next
                    If FirstLineHeader = 1 And i = 0 Then
                        ' ignore 1st row (header)
                    Else
                        dt.Rows.Add(buffer)
                    End If
                    i += 1
                    ' Lets the form repaint and react during a long load.
                    Application.DoEvents()
                Loop
            End Using
            dt.EndLoadData()
            dgv.DataSource = dt
            ' For each column, the second and third grid rows are tested, and the column is
            ' right-aligned if either holds a number. The k < Rows.Count check stops short grids
            ' from going out of range.
            For j As Integer = 0 To dgv.Columns.Count - 1
                For k As Integer = 1 To 2
                    If k < dgv.Rows.Count AndAlso IsNumeric(dgv.Rows(k).Cells(j).Value) Then
                        dgv.Columns(j).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End If
                Next k
            Next j
            ' Uses DataRowCount so the blank new-row line is not counted.
            gTotal = DataRowCount()
            ToolStripStatusLabel1.Text = "Showing " & gTotal & " rows"
            ToolStripStatusLabel2.Visible = False
            mnuFileSave.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & "line = " & i + 1, "File load error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ToolStripStatusLabel1.Text = "Loading failed"
        End Try

    End Sub

    ''' <summary>
    ''' Only extensions listed in gGridFileType are written. Otherwise nothing is saved and the save
    ''' indicator keeps its colour.
    ''' </summary>
    Public Sub SaveFile(ByVal SaveFileName As String)

        ToolStripStatusLabel1.Text = "Saving..."

        ' LCase lets ".CSV" match ".csv".
        Dim ext As String = LCase(Path.GetExtension(SaveFileName))
        ' gGridFileType is untyped, so Contains is resolved at run time. GetExtension includes the
        ' dot, for example ".csv", and is compared in lower case.
        If gGridFileType.contains(ext) = True Then
            SaveGrid(SaveFileName)
            pixSave.BackColor = Color.LimeGreen
            ToolStripStatusLabel2.Visible = False

        Else
            MessageBox.Show("Invalid file type.", "SaveFile error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Writes through the grid, not the table, so the output follows the order of the columns on
    ''' screen. Each row is written as one line joined with Delim.
    ''' </summary>
    Public Sub SaveGrid(ByVal SaveFileName As String)

        Try
            dv.RowFilter = Nothing ' if filter is enabled we need to save what is visible
            ' save headers in same sequence as visible on screen
            Dim headers() As String = dgv.Columns.Cast(Of DataGridViewColumn).OrderBy(Function(column) column.DisplayIndex).[Select](Function(column) column.Name).ToArray()
            Dim rowValues As New StringBuilder()
            ' A header line is written only when the loaded file had one. It takes the first
            ' FieldCount names in display order.
            If FirstLineHeader = 1 Then
                For i As Integer = 1 To FieldCount
                    rowValues.Append(headers(i - 1))
                    If i < FieldCount Then rowValues.Append(Delim)
                Next i
                rowValues.AppendLine()
            End If
            ' Leaves out the blank new-row line at the end.
            For i = 0 To DataRowCount() - 1
                For j As Integer = 0 To headers.Count - 1
                    If j > 0 Then rowValues.Append(Delim)
                    ' Cells are looked up by column name, so columns the user dragged to a new
                    ' place come out in their new order. A null value adds nothing between the
                    ' delimiters.
                    rowValues.Append(dgv.Rows(i).Cells(headers(j)).Value)
                    Application.DoEvents()
                Next
                rowValues.AppendLine()
            Next
            ' WriteAllText replaces any file already at that path.
            File.WriteAllText(SaveFileName, rowValues.ToString)
            ' Marks the grid as saved, which also turns the indicator green.
            SetContentChanged(False)
            ToolStripStatusLabel1.Text = "Grid data saved in " & SaveFileName
            Me.Text = "Text Grid : " & SaveFileName
            mnuFileSave.Enabled = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "File save error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Counts runs of non-whitespace characters. For example, "a  b&lt;tab&gt;c" gives 3 and an
    ''' empty string gives 0. Nothing makes Regex.Matches throw, so -1 is returned.
    ''' </summary>
    Private Function CountWords(ByVal value As String) As Integer
        ' Count words.
        Try
            Dim collection As MatchCollection = Regex.Matches(value, "\S+")
            Return collection.Count
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ' Rows.Count includes the blank new-row line while adding rows is allowed. For example, 100
    ' data rows give a Rows.Count of 101 and a DataRowCount of 100.
    Private Function DataRowCount() As Integer
        Return dgv.Rows.Count - If(dgv.AllowUserToAddRows, 1, 0)
    End Function

    ''' <summary>
    ''' True turns off the new-row line, editing, column insert and bulk update, and colours the
    ''' headers pink. False reverses each of these and colours the headers cyan. DataRowCount
    ''' follows AllowUserToAddRows, so row counts stay right in both modes.
    ''' </summary>
    Public Sub MakeReadOnly(ByVal b As Boolean)

        dgv.AllowUserToAddRows = Not b
        dgv.ReadOnly = b

        mnuReadOnly.Checked = b
        mnuReadWrite.Checked = Not b
        mnuInsertColumn.Enabled = Not b
        mnuColumnBulkUpdate.Enabled = Not b

        If b = False Then dgv.ColumnHeadersDefaultCellStyle.BackColor = Color.LightCyan
        If b = True Then dgv.ColumnHeadersDefaultCellStyle.BackColor = Color.LightPink

    End Sub

    ''' <summary>
    ''' Clears dtGroupBy first, so it holds only this call's groups, even after a failed call.
    ''' Returns "OK" on success and an error text otherwise.
    ''' </summary>
    Public Function GroupBySumCount(ByVal Table As DataTable, ByVal GroupByColumn As String, ByVal ValueColumn As String) As String
        Try
            dtGroupBy.Clear()
            ' The query is deferred, so a CDbl failure on a non-numeric or null value surfaces
            ' inside the loop below.
            Dim q = From row In Table
                    Group By Name = row(GroupByColumn) Into Group
                    Select GroupColumn = Name,
                    SumColumn = Group.Sum(Function(row) CDbl(row(ValueColumn))),
                    CountColumn = Group.Count()

            Dim SumTotal As Double = 0.0
            Dim CountTotal As Double = 0.0
            ' Each item is typed Object, so its members are found at run time. For example, group
            ' A with values 2 and 3 and group B with value 5 add the rows A,5,2 and B,5,1, and
            ' then a total row of 10,3.
            For Each item As Object In q
                dtGroupBy.Rows.Add(item.GroupColumn, item.SumColumn, item.CountColumn)
                SumTotal += item.SumColumn
                CountTotal += item.CountColumn
                Application.DoEvents()
            Next
            ' The total row is always added last, after every group row.
            dtGroupBy.Rows.Add("_ TOTAL _", SumTotal, CountTotal)
            GroupBySumCount = "OK"

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Group by sum/count error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GroupBySumCount = "Error in GroupBySumCount function"
        End Try

    End Function

    ''' <summary>
    ''' Reads the first line and picks, from the seven candidates, the one that occurs most often.
    ''' UBound of Split equals the number of occurrences. A tie keeps the earlier candidate, because
    ''' only a strictly greater count replaces it. A line with none of the candidates returns "!".
    ''' For example, "a,b;c,d" has two commas and one semicolon, so "," is returned.
    ''' </summary>
    Public Function determineDelimiter(FileName As String) As String

        Dim sr As StreamReader = New StreamReader(FileName)
        Dim delimList As String
        Dim maxDelims As Long
        Dim currDelims As Long
        Dim i As Long
        Dim data As String
        Dim delimiter As String
        '
        delimiter = "!"
        data = ""
        '
        Do While sr.Peek() <> -1
            data = sr.ReadLine()
            Exit Do
        Loop
        sr.Close()
        '
        ' Specify list of possible delimiters.
        ' 
        delimList = "|¦,;¬:" & vbTab
        '
        ' Find which of above has most occurrences.
        ' 
        maxDelims = 0
        For i = 1 To Len(delimList)
            currDelims = UBound(Split(data, Mid(delimList, i, 1)))
            If maxDelims < currDelims Then
                maxDelims = currDelims
                delimiter = Mid(delimList, i, 1)
            End If
        Next i

        Return delimiter 'function ends

    End Function

    ''' <summary>
    ''' Writes one line per cell as row,column,font style,colour name, for example
    ''' "3,1,Bold,Yellow". The row count includes the new-row line when that line is shown.
    ''' </summary>
    Public Sub SaveGridFormat(ByVal Grid As System.Windows.Forms.DataGridView, ByVal FormatFileName As String)

        Try
            Dim format As String = ""
            Dim RowCount As Integer = dgv.Rows.Count
            Dim clr As Color
            Dim clrName As String
            Dim ColCount As Integer = dgv.Columns.Count
            Dim strFontStyle As String

            ToolStripStatusLabel1.Text = "Format saving..."
            For i As Integer = 0 To RowCount - 1
                For j As Integer = 0 To ColCount - 1
                    strFontStyle = GetFontStyle(i, j)
                    clr = Grid.Rows(i).Cells(j).Style.BackColor
                    ' Color.ToString gives text such as "Color [Red]". The substring starts after
                    ' "Color [" and drops the closing bracket, giving "Red". A cell with no colour
                    ' of its own gives "Empty".
                    clrName = clr.ToString.Substring(7, Len(clr.ToString) - 1 - 7)
                    format = format & i & "," & j & "," & strFontStyle & "," & clrName & vbCrLf
                    Application.DoEvents()
                Next j
            Next i
            My.Computer.FileSystem.WriteAllText(FormatFileName, format, False)
            ToolStripStatusLabel1.Text = "Format saved"

        Catch ex As Exception
            MessageBox.Show("Error saving grid format.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' A cell without its own font has a null Style.Font, so reading Style throws and "Regular" is
    ''' returned. A combined style comes back as enum text such as "Bold, Italic".
    ''' </summary>
    Private Function GetFontStyle(ByVal i As Integer, ByVal j As Integer) As String

        Dim FontStyle As System.Drawing.FontStyle
        Dim strFontStyle As String

        Try
            FontStyle = dgv.Rows(i).Cells(j).Style.Font.Style
            strFontStyle = FontStyle.ToString
        Catch ex As Exception
            strFontStyle = "Regular"
        End Try
        GetFontStyle = strFontStyle

    End Function

    ''' <summary>
    ''' Reads the lines written by SaveGridFormat. The fourth field is a colour name, and "Empty" is
    ''' skipped. Only "Bold" is restored from the style field, and other styles are ignored. A
    ''' malformed line or a row that is out of range throws, which stops the rest of the file and
    ''' shows the message.
    ''' </summary>
    Public Sub LoadGridFormat(ByVal Grid As System.Windows.Forms.DataGridView, ByVal FormatFileName As String)

        If Not My.Computer.FileSystem.FileExists(FileName & ".gfm") Then
            MessageBox.Show("Format file does not exist.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Try
            ToolStripStatusLabel1.Text = "Format loading..."
            Using sr As StreamReader = New StreamReader(FormatFileName)
                Do While sr.Peek() <> -1
                    Dim TextLine As String = sr.ReadLine()
                    Dim NewText() As String = TextLine.Split(",")
                    If NewText(3) <> "Empty" Then
                        ' The row index text is converted to a number implicitly, and the column
                        ' index with CInt.
                        Grid.Rows(NewText(0)).Cells(CInt(NewText(1))).Style.BackColor = System.Drawing.Color.FromName(NewText(3))
                    End If
                    If NewText(2) = "Bold" Then
                        Grid.Rows(NewText(0)).Cells(CInt(NewText(1))).Style.Font = New System.Drawing.Font(Grid.Font, System.Drawing.FontStyle.Bold)
                    End If
                Loop
            End Using
            ToolStripStatusLabel1.Text = "Format loaded"

        Catch ex As Exception
            MessageBox.Show("Error loading grid format.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Switches the current cell between regular and bold. Any other style, such as italic, is left
    ''' unchanged. The new font is built from Grid.Font, so it takes the grid's family and size.
    ''' </summary>
    Public Sub FormatToggleBold(ByVal Grid As System.Windows.Forms.DataGridView)

        Dim i, j As Integer

        i = Grid.CurrentCell.RowIndex
        j = Grid.CurrentCell.ColumnIndex
        If GetFontStyle(i, j) = "Regular" Then
            Grid.Rows(i).Cells(j).Style.Font = New System.Drawing.Font(Grid.Font, System.Drawing.FontStyle.Bold)
        ElseIf GetFontStyle(i, j) = "Bold" Then
            Grid.Rows(i).Cells(j).Style.Font = New System.Drawing.Font(Grid.Font, System.Drawing.FontStyle.Regular)
        End If

    End Sub

    ''' <summary>
    ''' "left" sums the current row's cells to the left of the current cell, and "above" sums the
    ''' current column's cells above it. Non-numeric cells count as 0. Any other value of what, or
    ''' no current cell, returns 0. For example, with the current cell in column 3 and the cells to
    ''' its left holding "2", "x" and "5", the result is 7.
    ''' </summary>
    Public Function SumRange(ByVal dgv As System.Windows.Forms.DataGridView, ByVal what As String) As Double
        Dim i, j As Integer
        Dim SumCell As Double
        Dim Value As Double
        Try
            i = dgv.CurrentCell.RowIndex
            j = dgv.CurrentCell.ColumnIndex
            If what = "left" Then
                ' The loop reuses j, but its upper bound is taken from the current column before
                ' the loop starts.
                For j = 0 To j - 1
                    If IsNumeric(dgv.Rows(i).Cells(j).Value) Then
                        Value = CDbl(dgv.Rows(i).Cells(j).Value)
                    Else
                        Value = 0.0
                    End If
                    SumCell += Value
                Next
            ElseIf what = "above" Then
                For i = 0 To i - 1
                    If IsNumeric(dgv.Rows(i).Cells(j).Value) Then
                        Value = CDbl(dgv.Rows(i).Cells(j).Value)
                    Else
                        Value = 0.0
                    End If
                    SumCell += Value
                Next
            End If
            SumRange = SumCell
        Catch ex As Exception
            SumRange = 0.0
        End Try

    End Function

    ''' <summary>
    ''' Replaces the table with empty columns named from comma-separated input. Save stays disabled
    ''' until a file name is chosen with Save As.
    ''' </summary>
    Private Sub NewGrid()

        Dim buffer As String
        Dim NewText() As String
        Dim i As Integer

        If FileContentChanged = True Then
            ' Answering Yes stops here so the user can save first.
            If MessageBox.Show("Do you want to save changes?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
        End If

        buffer = InputBox("Enter column names separated by comma", "Column names?", "")
        ' Cancelling the input box or entering nothing leaves the current grid as it is.
        If buffer <> "" Then

            dt.Clear()
            dt.Columns.Clear()
            ' Pipe becomes the delimiter only when none has been set yet.
            If Delim = "" Then Delim = "|"
            NewText = buffer.Split(",")
            For i = 0 To NewText.Count - 1
                dt.Columns.Add(NewText(i), GetType(System.String))
            Next i
            dgv.DataSource = dt
            FirstLineHeader = 1
            FieldCount = NewText.Count
            mnuFileSave.Enabled = False
            FileContentChanged = True
            ToolStripStatusLabel1.Text = "File not saved"
            chkAutoSave.Checked = False

        End If

    End Sub

    ''' <summary>
    ''' Keeps the flag and the indicator colour together: orange when there are unsaved changes and
    ''' green when saved.
    ''' </summary>
    Public Sub SetContentChanged(ByVal b As Boolean)

        If b = True Then
            FileContentChanged = True
            pixSave.BackColor = Color.Orange

        Else
            FileContentChanged = False
            pixSave.BackColor = Color.Green

        End If

    End Sub

    Private Sub mnuFileOpen_Click(sender As Object, e As EventArgs) Handles mnuFileOpen.Click

        If FileContentChanged = True Then
            ' Answering Yes cancels the open so the user can save first.
            If MessageBox.Show("Do you want to save changes?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
        End If
        LoadFile("", "", "")

    End Sub

    Private Sub mnuFileSaveAs_Click(sender As Object, e As EventArgs) Handles mnuFileSaveAs.Click

        Try
            SaveFileDialog1.Filter = "Pipe Delimited Values (*.pdv)|*.pdv|Comma Separated Values (*.csv)|*.csv|Text files (*.txt)|*.txt|Markdown files (*.md)|*.md"
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The chosen path becomes the current FileName before the save, and SaveFile
                ' checks its extension.
                FileName = SaveFileDialog1.FileName
                ToolStripStatusLabel1.Text = "Saving..."
                dv.RowFilter = Nothing ' if filter is enabled we need to save what is visible
                SaveFile(FileName)
            Else
                MessageBox.Show("You must specify a filename to save content.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "File save error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub mnuHelpAbout_Click(sender As Object, e As EventArgs) Handles mnuHelpAbout.Click

        frmAbout.ShowDialog()

    End Sub

    ''' <summary>
    ''' Answering Yes cancels closing so the user can save. No lets the form close. With no changes,
    ''' closing goes ahead without asking.
    ''' </summary>
    Private Sub frmTextGrid_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If FileContentChanged = True Then
            If MessageBox.Show("Do you want to save changes?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                e.Cancel = True
            Else
                e.Cancel = False
            End If
        End If

    End Sub

    Private Sub frmTextGrid_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        dgv.Dock = DockStyle.Fill
        Dim la() As String = Environment.GetCommandLineArgs()

        ' Element 0 is the program path, so a count of 1 means no arguments and 4 means three
        ' arguments.
        Select Case la.Count
            Case 1 ' no extra arguments - no action
                mnuFileSave.Enabled = False
            Case 2 ' 1 extra argument - filename only
                ' Only the last three characters are compared. "pdv" loads with pipe and a header,
                ' "csv" loads with comma and a header, and any other file is not loaded.
                Dim ext As String = Microsoft.VisualBasic.Strings.Right(la(1), 3).ToLower
                If ext = "pdv" Then
                    LoadFile(la(1), "|", "1")
                    mnuFileSave.Enabled = True
                ElseIf ext = "csv" Then
                    LoadFile(la(1), ",", "1")
                    mnuFileSave.Enabled = True
                End If
            Case 4 ' 1st argument = filename, 2nd = delim character, 3rd = has header
                ' File name, delimiter and header flag are passed on as given.
                LoadFile(la(1), la(2), la(3))
                mnuFileSave.Enabled = True
            Case Else ' unexpected number of arguments
                MessageBox.Show("Wrong number of arguments supplied" & vbCrLf & "No action taken.", "Argument error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                mnuFileSave.Enabled = False
        End Select

        If Not File.Exists(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile) Then
            MessageBox.Show("Config file not found", "Config error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Application.Exit()
        End If
        Me.Width = ReadConfigSetting("width")
        Me.Height = ReadConfigSetting("height")
        ' Window size and grid font come from the configuration settings, which is why the config
        ' file is checked first.
        dgv.Font = New System.Drawing.Font(ReadConfigSetting("Font"), ReadConfigSetting("FontSize"))
        dgv.DefaultCellStyle.Font = dgv.Font
        dgv.ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font(dgv.Font, FontStyle.Bold)
        dgv.ColumnHeadersDefaultCellStyle.BackColor = Color.LightCyan
        ' Visual styles are turned off so the header BackColor set above and in MakeReadOnly is
        ' actually drawn.
        dgv.EnableHeadersVisualStyles = False
        mnuReadWrite.Checked = True
        dgv.AllowUserToDeleteRows = False
        ' Created once here, matching the three values each row of GroupBySumCount adds.
        dtGroupBy.Columns.Add("Group By Column", GetType(System.String))
        dtGroupBy.Columns.Add("Sum", GetType(System.Double))
        dtGroupBy.Columns.Add("Count", GetType(System.Double))
        mnuReadWrite.Checked = True
        pixSave.BackColor = Color.LimeGreen
        ToolStripStatusLabel2.Visible = False
        With Timer1
            .Enabled = False
            .Interval = 30000   '30 seconds
        End With

    End Sub

    Private Sub mnuFileQuit_Click(sender As Object, e As EventArgs) Handles mnuFileQuit.Click

        Application.Exit()

    End Sub

    Private Sub mnuCopyPaste_Click(sender As Object, e As EventArgs) Handles mnuCopyPaste.Click

        Dim strMsg As String

        strMsg = ""
        strMsg = strMsg & vbCrLf & "After selecting rows/columns, you can use Windows [Ctrl+C] or [Ctrl+Insert] to copy content to clipboard."
        strMsg = strMsg & vbCrLf & vbCrLf & "Then you can paste the content in another application using [Ctrl+V] or [Shift+Insert]"
        strMsg = strMsg & vbCrLf & vbCrLf & "Content is copied as tab delimited."
        MessageBox.Show(strMsg, "Copy", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub mnuFont_Click(sender As Object, e As EventArgs) Handles mnuFont.Click

        Try
            ' The chosen font is applied to cells and, in bold, to the headers. Its name and size
            ' are saved for the next start.
            If FontDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
                dgv.Font = FontDialog1.Font
                dgv.DefaultCellStyle.Font = dgv.Font
                dgv.ColumnHeadersDefaultCellStyle.Font = New Font(FontDialog1.Font, FontStyle.Bold)
                dgv.EnableHeadersVisualStyles = False
                WriteConfigSetting("font", FontDialog1.Font.Name)
                WriteConfigSetting("fontsize", FontDialog1.Font.Size.ToString())
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Font set error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
