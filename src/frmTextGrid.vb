Imports System.Configuration
Imports System.Data
Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTextGrid
    Inherits System.Windows.Forms.Form

    'Declare public variables
    Public ProgramVersion As String = "4.16"

    ' Store valid file types of grid
    Public gGridFileType = New List(Of String) From {".pdv", ".csv", ".tsv", ".ivl", ".txt", ".od3"}

    ' Original filename
    Public FileName As String = ""

    ' The permanent original delimiter of the file i.e. , ; \t
    Public Delim As String = ""

    ' DataTable, active filtered-sorted View, and GroupBy pertaining to Grid
    Public dt As New DataTable
    ''' <summary>
    ''' Holds results grouped from dt, kept apart from dt so grouping does not alter the loaded
    ''' data.
    ''' </summary>
    Public dtGroupBy As New DataTable
    Public dv As New DataView

    ' Header options, 0 = no header (default) , 1 = first line is header ("insert headers")
    Public FirstLineHeader As Integer = 0

    ' Field count
    Public FieldCount As Integer

    ' Row count for Grid
    Public gTotal As Integer

    ' If file has been edited
    Public FileContentChanged As Boolean = False

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Timer1 As Timer
    Friend WithEvents chkAutoSave As CheckBox
    Friend WithEvents mnuNoHeader As ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel

    ''' <summary>
    ''' InitializeComponent must run before any control above is used, because it creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler dt.Columns.CollectionChanged, AddressOf dt_ColumnsChanged
    End Sub

    ''' <summary>
    ''' Mono's DataGridView keeps its old columns when the bound table gains or loses one, and
    ''' binding the same table again changes nothing, so a bound grid is bound afresh on each change.
    ''' </summary>
    Private Sub dt_ColumnsChanged(sender As Object, e As System.ComponentModel.CollectionChangeEventArgs)
        If dgv.DataSource Is Nothing Then Exit Sub
        dgv.DataSource = Nothing
        dgv.DataSource = dt
    End Sub

    Public Function ReadConfigSetting(ByVal Key As String) As String
        ' Returns Nothing when the key is absent. ConfigurationManager caches AppSettings, so a
        ' value saved by WriteConfigSetting is not seen here until the section is refreshed.
        Return System.Configuration.ConfigurationManager.AppSettings(Key)
    End Function

    Public Sub WriteConfigSetting(ByVal Key As String, ByVal Value As String)
        ' The key must already exist in appSettings. Settings(Key) returns Nothing for a missing
        ' key, so assigning .Value would throw. The relative path is resolved against the current
        ' directory.
        Dim config As Configuration =
        System.Configuration.ConfigurationManager.OpenExeConfiguration("Text Grid.exe")
        config.AppSettings.Settings(Key).Value = Value
        ' Modified mode writes only the changed settings back to the .config file.
        config.Save(ConfigurationSaveMode.Modified)
    End Sub

    Public Sub FilterGlobally(fq As String)
        ' FilterGlobally : filter DataTable globally
        ' Input: fq: Filter string, without column name

        Dim filterQuery As String = "" 'Stores query

        Try

            ' Quotes in the search text must be doubled inside the filter literal, and the
            ' wildcards * and % and the brackets are taken literally inside brackets
            Dim safeFq As String = System.Text.RegularExpressions.Regex.Replace(fq.Replace("'", "''"), "[\[\]*%]", "[$0]")

            ' The searched fields come from the grid's columns, not from dt. Only columns present
            ' in dgv are included.
            For i = 0 To dgv.Columns.Count - 1

                ' Get column name to be searched on
                Dim colName As String = dgv.Columns.Item(i).Name

                'Static internal columns like _ID should not be part of the filtering eg. _ID = 132
                If colName <> "_ID" Then
                    ' The first searched column starts the query without a leading OR. Every later
                    ' column is appended with one. Example: with fq = "ab" and columns Name and
                    ' City, the query becomes [Name] LIKE '%ab%' OR [City] LIKE '%ab%'. The
                    ' brackets allow column names with spaces, and the % on each side matches the
                    ' text anywhere in the value.
                    filterQuery = filterQuery & If(filterQuery = "", "", " OR ") & "[" & colName & "]" & " LIKE " & "'%" & safeFq & "%'"
                End If
            Next
            ' Lets pending window messages run before the filter is applied, so the form can
            ' repaint and respond while typing.
            Application.DoEvents()

            ' Filter data
            ' An empty filterQuery clears RowFilter, so the view shows every row. This happens
            ' when there are no grid columns, or when the only one is _ID.
            SetRowFilter(filterQuery)

            ' After this line gTotal holds the filtered count, not the number of rows in dt.
            gTotal = dv.Count
            ToolStripStatusLabel1.Text = "Showing " & gTotal & " rows"
            ToolStripStatusLabel2.Visible = True  ' Signify that the text is displaying filtered results

        Catch ex As Exception

            ' Any failure, such as a malformed filter expression, lands here. dv keeps whatever
            ' state it had when the error was thrown.
            MessageBox.Show(ex.Message, "Live search filter error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ToolStripStatusLabel1.Text = "Live search filter failed"

        End Try

    End Sub

    ' Sets the row filter of dt's view, the one the grid shows. Under Mono an empty view takes a
    ' pending row from the grid's new-row line, so the grid is unbound around the change and
    ' bound again to what it showed. A cell's edit ends first: the unbind would read its gone row.
    Private Sub SetRowFilter(filter As String)
        dgv.EndEdit()
        Dim source As Object = dgv.DataSource
        dv = dt.DefaultView
        If dv.Count = 0 Then dgv.DataSource = Nothing
        Try
            dv.RowFilter = filter
        Finally
            dgv.DataSource = source
        End Try
    End Sub

    Public Sub LoadFile(InputFileName As String, Optional Delimiter As String = "", Optional Header As String = "")
        ' LoadFile
        ' From main menu
        ' Shows open dialog, calls LoadGrid() which starts the logic of loading grid
        ' Input:
        ' InputFileName: (optional) if loading a file that is already selected
        ' Delimiter: (optional) comma, semicolon, tab, or space, used when user changes the delimiter in the GUI menu
        ' Header: (optional) 0 (no header) or 1 (first line is header), used when user changes header status in the GUI menu

        Try
            If InputFileName <> "" Then
                ' FileName is replaced before the existence check. A missing file exits silently
                ' but leaves FileName set to the new path.
                FileName = InputFileName
                If Not File.Exists(FileName) Then
                    Exit Sub
                End If
            Else
                ' Display standard file explorer window
                OpenFileDialog1.FileName = ""
                ' The filter only narrows what the dialog lists. It omits .ivl and .od3, though
                ' those pass the extension check below.
                OpenFileDialog1.Filter = "Delimited files|*.pdv;*.csv;*.tsv|Text files|*.txt|All files (*.*)|*.*"
                If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                    FileName = OpenFileDialog1.FileName
                Else
                    ' FileName was cleared before ShowDialog, so a cancelled dialog leaves it
                    ' empty. The user is warned and loading stops.
                    If OpenFileDialog1.FileName = "" Then
                        MessageBox.Show("Please select a valid file.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                End If
            End If

            ' Call the real function
            Dim sExtension As String = LCase(Path.GetExtension(FileName))
            ' The extension includes the dot and is compared in lower case, so ".CSV" is accepted
            ' as ".csv" is. The "All files" choice in the dialog still has to pass this check.
            If gGridFileType.contains(sExtension) = True Then
                ' Delimiter and Header are passed through unchanged. Empty strings mean the caller
                ' made no menu override.
                LoadGrid(Delimiter, Header)
            Else
                MessageBox.Show("Unsupported file extension", "Wrong file", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        Catch ex As Exception
            ' Errors are not shown in a dialog here. The only sign of failure is this status text.
            ToolStripStatusLabel1.Text = "Loading failed"
        End Try
    End Sub

End Class
