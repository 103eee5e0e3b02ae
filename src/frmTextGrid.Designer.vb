Partial Class frmTextGrid
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTextGrid))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileReload = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuConvert = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCSVtoPDV = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTSVtoPDV = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileFormatLoad = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileFormatSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileQuit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUndo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopyPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFont = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFindHighlight = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFindReplace = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowRowNum = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClearBackColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNoHeader = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuViewBestFit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewSmartFit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewRevertAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReadOnly = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReadWrite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFilter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFilterGlobal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLiveFilter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSort = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLOV = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGoLine = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutosizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisplayedCellsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RevertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRowDuplicate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteRows = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInsertRow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSumLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuColumn = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuColumnWidth = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuColAutoSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisplayedCellsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllCellsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WordWrapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuInsertColumn = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInsertID = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuReorderColumn = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuColClearSort = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopyValueHeader = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuColReplicate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuColConvNum = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteColumn = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuColumnSum = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSumAbove = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGroupBy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuColumnBulkUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPlot = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCell = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCellEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCellMark = New System.Windows.Forms.ToolStripMenuItem()
        Me.GreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrangeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCellCopyAbove = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCellFormat = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCellFormatBold = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCellFormatClear = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpHow = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.pixSave = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.chkAutoSave = New System.Windows.Forms.CheckBox()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pixSave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuView, Me.mnuRow, Me.mnuColumn, Me.mnuCell, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(512, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileNew, Me.mnuFileOpen, Me.mnuFileSave, Me.mnuFileSaveAs, Me.mnuFileReload, Me.mnuFileClose, Me.ToolStripSeparator1, Me.mnuConvert, Me.mnuFileFormatLoad, Me.mnuFileFormatSave, Me.ToolStripSeparator10, Me.mnuFileQuit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuFileNew
        '
        Me.mnuFileNew.Image = My.Resources.Resources._new
        Me.mnuFileNew.Name = "mnuFileNew"
        Me.mnuFileNew.Size = New System.Drawing.Size(180, 22)
        Me.mnuFileNew.Text = "&New..."
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Image = My.Resources.Resources.open
        Me.mnuFileOpen.Name = "mnuFileOpen"
        Me.mnuFileOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuFileOpen.Size = New System.Drawing.Size(180, 22)
        Me.mnuFileOpen.Text = "&Open..."
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Image = My.Resources.Resources.save
        Me.mnuFileSave.Name = "mnuFileSave"
        Me.mnuFileSave.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.mnuFileSave.Size = New System.Drawing.Size(180, 22)
        Me.mnuFileSave.Text = "&Save"
        '
        'mnuFileSaveAs
        '
        Me.mnuFileSaveAs.Image = My.Resources.Resources.save
        Me.mnuFileSaveAs.Name = "mnuFileSaveAs"
        Me.mnuFileSaveAs.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.mnuFileSaveAs.Size = New System.Drawing.Size(180, 22)
        Me.mnuFileSaveAs.Text = "Save &As..."
        '
        'mnuFileReload
        '
        Me.mnuFileReload.Image = My.Resources.Resources.cog
        Me.mnuFileReload.Name = "mnuFileReload"
        Me.mnuFileReload.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.mnuFileReload.Size = New System.Drawing.Size(180, 22)
        Me.mnuFileReload.Text = "&Reload"
        Me.mnuFileReload.ToolTipText = "Reloads current file"
        '
        'mnuFileClose
        '
        Me.mnuFileClose.Image = My.Resources.Resources.close
        Me.mnuFileClose.Name = "mnuFileClose"
        Me.mnuFileClose.Size = New System.Drawing.Size(180, 22)
        Me.mnuFileClose.Text = "&Close"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(177, 6)
        '
        'mnuConvert
        '
        Me.mnuConvert.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCSVtoPDV, Me.mnuTSVtoPDV})
        Me.mnuConvert.Image = My.Resources.Resources.right_arrow
        Me.mnuConvert.Name = "mnuConvert"
        Me.mnuConvert.Size = New System.Drawing.Size(180, 22)
        Me.mnuConvert.Text = "Co&nvert"
        '
        'mnuCSVtoPDV
        '
        Me.mnuCSVtoPDV.Name = "mnuCSVtoPDV"
        Me.mnuCSVtoPDV.Size = New System.Drawing.Size(134, 22)
        Me.mnuCSVtoPDV.Text = "CSV to &PDV"
        '
        'mnuTSVtoPDV
        '
        Me.mnuTSVtoPDV.Name = "mnuTSVtoPDV"
        Me.mnuTSVtoPDV.Size = New System.Drawing.Size(134, 22)
        Me.mnuTSVtoPDV.Text = "TSV to PD&V"
        '
        'mnuFileFormatLoad
        '
        Me.mnuFileFormatLoad.Image = My.Resources.Resources.color
        Me.mnuFileFormatLoad.Name = "mnuFileFormatLoad"
        Me.mnuFileFormatLoad.Size = New System.Drawing.Size(180, 22)
        Me.mnuFileFormatLoad.Text = "Format Load"
        '
        'mnuFileFormatSave
        '
        Me.mnuFileFormatSave.Image = My.Resources.Resources.color
        Me.mnuFileFormatSave.Name = "mnuFileFormatSave"
        Me.mnuFileFormatSave.Size = New System.Drawing.Size(180, 22)
        Me.mnuFileFormatSave.Text = "Format Save"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(177, 6)
        '
        'mnuFileQuit
        '
        Me.mnuFileQuit.Image = My.Resources.Resources._exit
        Me.mnuFileQuit.Name = "mnuFileQuit"
        Me.mnuFileQuit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.mnuFileQuit.Size = New System.Drawing.Size(180, 22)
        Me.mnuFileQuit.Text = "&Quit"
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUndo, Me.mnuCopyPaste, Me.mnuFont, Me.ToolStripSeparator3, Me.mnuFindHighlight, Me.mnuFindReplace})
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(39, 20)
        Me.mnuEdit.Text = "&Edit"
        '
        'mnuUndo
        '
        Me.mnuUndo.Image = My.Resources.Resources.undo
        Me.mnuUndo.Name = "mnuUndo"
        Me.mnuUndo.Size = New System.Drawing.Size(213, 22)
        Me.mnuUndo.Text = "Undo"
        '
        'mnuCopyPaste
        '
        Me.mnuCopyPaste.Image = My.Resources.Resources.copy
        Me.mnuCopyPaste.Name = "mnuCopyPaste"
        Me.mnuCopyPaste.Size = New System.Drawing.Size(213, 22)
        Me.mnuCopyPaste.Text = "Copy/Paste"
        '
        'mnuFont
        '
        Me.mnuFont.Image = My.Resources.Resources.Body_Font
        Me.mnuFont.Name = "mnuFont"
        Me.mnuFont.Size = New System.Drawing.Size(213, 22)
        Me.mnuFont.Text = "Fo&nt..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(210, 6)
        '
        'mnuFindHighlight
        '
        Me.mnuFindHighlight.Image = My.Resources.Resources.binoculars
        Me.mnuFindHighlight.Name = "mnuFindHighlight"
        Me.mnuFindHighlight.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.mnuFindHighlight.Size = New System.Drawing.Size(213, 22)
        Me.mnuFindHighlight.Text = "Find + &Highlight..."
        '
        'mnuFindReplace
        '
        Me.mnuFindReplace.Image = My.Resources.Resources.replace
        Me.mnuFindReplace.Name = "mnuFindReplace"
        Me.mnuFindReplace.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mnuFindReplace.Size = New System.Drawing.Size(213, 22)
        Me.mnuFindReplace.Text = "Find + &Replace..."
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShowRowNum, Me.mnuClearBackColor, Me.mnuNoHeader, Me.ToolStripSeparator6, Me.mnuViewBestFit, Me.mnuReadOnly, Me.mnuReadWrite, Me.ToolStripSeparator2, Me.mnuFilter, Me.mnuFilterGlobal, Me.mnuLiveFilter, Me.mnuShowAll, Me.ToolStripSeparator7, Me.mnuSort, Me.mnuLOV})
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(44, 20)
        Me.mnuView.Text = "&View"
        '
        'mnuShowRowNum
        '
        Me.mnuShowRowNum.Image = My.Resources.Resources.right_arrow
        Me.mnuShowRowNum.Name = "mnuShowRowNum"
        Me.mnuShowRowNum.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuShowRowNum.Size = New System.Drawing.Size(196, 22)
        Me.mnuShowRowNum.Text = "Show ro&w #"
        '
        'mnuClearBackColor
        '
        Me.mnuClearBackColor.Image = My.Resources.Resources.brush
        Me.mnuClearBackColor.Name = "mnuClearBackColor"
        Me.mnuClearBackColor.Size = New System.Drawing.Size(196, 22)
        Me.mnuClearBackColor.Text = "&Clear cell formatting"
        '
        'mnuNoHeader
        '
        Me.mnuNoHeader.Image = My.Resources.Resources.up_arrow
        Me.mnuNoHeader.Name = "mnuNoHeader"
        Me.mnuNoHeader.Size = New System.Drawing.Size(196, 22)
        Me.mnuNoHeader.Text = "No &Header"
        Me.mnuNoHeader.ToolTipText = "Reload data without header"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(193, 6)
        '
        'mnuViewBestFit
        '
        Me.mnuViewBestFit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewSmartFit, Me.mnuViewRevertAll})
        Me.mnuViewBestFit.Image = My.Resources.Resources.width
        Me.mnuViewBestFit.Name = "mnuViewBestFit"
        Me.mnuViewBestFit.Size = New System.Drawing.Size(196, 22)
        Me.mnuViewBestFit.Text = "&Fit window"
        '
        'mnuViewSmartFit
        '
        Me.mnuViewSmartFit.Name = "mnuViewSmartFit"
        Me.mnuViewSmartFit.Size = New System.Drawing.Size(122, 22)
        Me.mnuViewSmartFit.Text = "S&mart fit"
        '
        'mnuViewRevertAll
        '
        Me.mnuViewRevertAll.Name = "mnuViewRevertAll"
        Me.mnuViewRevertAll.Size = New System.Drawing.Size(122, 22)
        Me.mnuViewRevertAll.Text = "Re&vert all"
        '
        'mnuReadOnly
        '
        Me.mnuReadOnly.Name = "mnuReadOnly"
        Me.mnuReadOnly.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.mnuReadOnly.Size = New System.Drawing.Size(196, 22)
        Me.mnuReadOnly.Text = "Read &Only"
        '
        'mnuReadWrite
        '
        Me.mnuReadWrite.Name = "mnuReadWrite"
        Me.mnuReadWrite.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.mnuReadWrite.Size = New System.Drawing.Size(196, 22)
        Me.mnuReadWrite.Text = "Read &Write"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(193, 6)
        '
        'mnuFilter
        '
        Me.mnuFilter.Image = My.Resources.Resources.filter
        Me.mnuFilter.Name = "mnuFilter"
        Me.mnuFilter.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.mnuFilter.Size = New System.Drawing.Size(196, 22)
        Me.mnuFilter.Text = "&Filter..."
        Me.mnuFilter.ToolTipText = "Use SQL like conditions"
        '
        'mnuFilterGlobal
        '
        Me.mnuFilterGlobal.Image = My.Resources.Resources.filter
        Me.mnuFilterGlobal.Name = "mnuFilterGlobal"
        Me.mnuFilterGlobal.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuFilterGlobal.Size = New System.Drawing.Size(196, 22)
        Me.mnuFilterGlobal.Text = "&Global Filter..."
        Me.mnuFilterGlobal.ToolTipText = "Show rows containing searched text"
        '
        'mnuLiveFilter
        '
        Me.mnuLiveFilter.Image = My.Resources.Resources.find
        Me.mnuLiveFilter.Name = "mnuLiveFilter"
        Me.mnuLiveFilter.Size = New System.Drawing.Size(196, 22)
        Me.mnuLiveFilter.Text = "&Live Filter..."
        '
        'mnuShowAll
        '
        Me.mnuShowAll.Image = My.Resources.Resources.folder
        Me.mnuShowAll.Name = "mnuShowAll"
        Me.mnuShowAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.mnuShowAll.Size = New System.Drawing.Size(196, 22)
        Me.mnuShowAll.Text = "Show &All"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(193, 6)
        '
        'mnuSort
        '
        Me.mnuSort.Image = My.Resources.Resources.sort
        Me.mnuSort.Name = "mnuSort"
        Me.mnuSort.Size = New System.Drawing.Size(196, 22)
        Me.mnuSort.Text = "S&ort"
        '
        'mnuLOV
        '
        Me.mnuLOV.Image = My.Resources.Resources.binoculars
        Me.mnuLOV.Name = "mnuLOV"
        Me.mnuLOV.Size = New System.Drawing.Size(196, 22)
        Me.mnuLOV.Text = "&Distinct Column Values"
        '
        'mnuRow
        '
        Me.mnuRow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGoLine, Me.AutosizeToolStripMenuItem, Me.mnuRowDuplicate, Me.mnuDeleteRows, Me.mnuInsertRow, Me.mnuSumLeft})
        Me.mnuRow.Name = "mnuRow"
        Me.mnuRow.Size = New System.Drawing.Size(42, 20)
        Me.mnuRow.Text = "Ro&w"
        '
        'mnuGoLine
        '
        Me.mnuGoLine.Image = My.Resources.Resources.right_arrow
        Me.mnuGoLine.Name = "mnuGoLine"
        Me.mnuGoLine.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.mnuGoLine.Size = New System.Drawing.Size(205, 22)
        Me.mnuGoLine.Text = "&Go to line..."
        '
        'AutosizeToolStripMenuItem
        '
        Me.AutosizeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DisplayedCellsToolStripMenuItem1, Me.RevertToolStripMenuItem})
        Me.AutosizeToolStripMenuItem.Image = My.Resources.Resources.width
        Me.AutosizeToolStripMenuItem.Name = "AutosizeToolStripMenuItem"
        Me.AutosizeToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.AutosizeToolStripMenuItem.Text = "A&utosize"
        '
        'DisplayedCellsToolStripMenuItem1
        '
        Me.DisplayedCellsToolStripMenuItem1.Name = "DisplayedCellsToolStripMenuItem1"
        Me.DisplayedCellsToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.DisplayedCellsToolStripMenuItem1.Text = "&Displayed cells"
        '
        'RevertToolStripMenuItem
        '
        Me.RevertToolStripMenuItem.Name = "RevertToolStripMenuItem"
        Me.RevertToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.RevertToolStripMenuItem.Text = "&Revert"
        '
        'mnuRowDuplicate
        '
        Me.mnuRowDuplicate.Image = My.Resources.Resources.copy
        Me.mnuRowDuplicate.Name = "mnuRowDuplicate"
        Me.mnuRowDuplicate.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.mnuRowDuplicate.Size = New System.Drawing.Size(205, 22)
        Me.mnuRowDuplicate.Text = "Re&plicate current row"
        '
        'mnuDeleteRows
        '
        Me.mnuDeleteRows.Image = My.Resources.Resources.row_delete
        Me.mnuDeleteRows.Name = "mnuDeleteRows"
        Me.mnuDeleteRows.Size = New System.Drawing.Size(205, 22)
        Me.mnuDeleteRows.Text = "&Delete row/s..."
        '
        'mnuInsertRow
        '
        Me.mnuInsertRow.Image = My.Resources.Resources.row_add
        Me.mnuInsertRow.Name = "mnuInsertRow"
        Me.mnuInsertRow.Size = New System.Drawing.Size(205, 22)
        Me.mnuInsertRow.Text = "&Insert row"
        '
        'mnuSumLeft
        '
        Me.mnuSumLeft.Image = My.Resources.Resources.sum1
        Me.mnuSumLeft.Name = "mnuSumLeft"
        Me.mnuSumLeft.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.mnuSumLeft.Size = New System.Drawing.Size(205, 22)
        Me.mnuSumLeft.Text = "Sum &Left"
        '
        'mnuColumn
        '
        Me.mnuColumn.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuColumnWidth, Me.mnuColAutoSize, Me.ToolStripSeparator11, Me.mnuInsertColumn, Me.mnuInsertID, Me.ToolStripSeparator12, Me.mnuReorderColumn, Me.mnuColClearSort, Me.mnuCopyValueHeader, Me.mnuColReplicate, Me.mnuColConvNum, Me.mnuDeleteColumn, Me.ToolStripSeparator8, Me.mnuColumnSum, Me.mnuSumAbove, Me.mnuGroupBy, Me.ToolStripSeparator9, Me.mnuColumnBulkUpdate, Me.ToolStripSeparator14, Me.mnuPlot})
        Me.mnuColumn.Name = "mnuColumn"
        Me.mnuColumn.Size = New System.Drawing.Size(62, 20)
        Me.mnuColumn.Text = "C&olumn"
        '
        'mnuColumnWidth
        '
        Me.mnuColumnWidth.Image = My.Resources.Resources.width
        Me.mnuColumnWidth.Name = "mnuColumnWidth"
        Me.mnuColumnWidth.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.mnuColumnWidth.Size = New System.Drawing.Size(269, 22)
        Me.mnuColumnWidth.Text = "&Width..."
        '
        'mnuColAutoSize
        '
        Me.mnuColAutoSize.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DisplayedCellsToolStripMenuItem, Me.AllCellsToolStripMenuItem, Me.NoneToolStripMenuItem, Me.WordWrapToolStripMenuItem})
        Me.mnuColAutoSize.Image = My.Resources.Resources.width
        Me.mnuColAutoSize.Name = "mnuColAutoSize"
        Me.mnuColAutoSize.Size = New System.Drawing.Size(269, 22)
        Me.mnuColAutoSize.Text = "A&utosize"
        '
        'DisplayedCellsToolStripMenuItem
        '
        Me.DisplayedCellsToolStripMenuItem.Name = "DisplayedCellsToolStripMenuItem"
        Me.DisplayedCellsToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.DisplayedCellsToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.DisplayedCellsToolStripMenuItem.Text = "&Displayed Cells"
        '
        'AllCellsToolStripMenuItem
        '
        Me.AllCellsToolStripMenuItem.Name = "AllCellsToolStripMenuItem"
        Me.AllCellsToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.AllCellsToolStripMenuItem.Text = "&All Cells"
        '
        'NoneToolStripMenuItem
        '
        Me.NoneToolStripMenuItem.Name = "NoneToolStripMenuItem"
        Me.NoneToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.NoneToolStripMenuItem.Text = "&Revert"
        '
        'WordWrapToolStripMenuItem
        '
        Me.WordWrapToolStripMenuItem.Name = "WordWrapToolStripMenuItem"
        Me.WordWrapToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.WordWrapToolStripMenuItem.Text = "&Word Wrap"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(266, 6)
        '
        'mnuInsertColumn
        '
        Me.mnuInsertColumn.Image = My.Resources.Resources.column_add
        Me.mnuInsertColumn.Name = "mnuInsertColumn"
        Me.mnuInsertColumn.Size = New System.Drawing.Size(269, 22)
        Me.mnuInsertColumn.Text = "&Insert new ..."
        '
        'mnuInsertID
        '
        Me.mnuInsertID.Image = My.Resources.Resources.column_add
        Me.mnuInsertID.Name = "mnuInsertID"
        Me.mnuInsertID.Size = New System.Drawing.Size(269, 22)
        Me.mnuInsertID.Text = "Insert &ID column..."
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(266, 6)
        '
        'mnuReorderColumn
        '
        Me.mnuReorderColumn.Image = My.Resources.Resources.sort
        Me.mnuReorderColumn.Name = "mnuReorderColumn"
        Me.mnuReorderColumn.Size = New System.Drawing.Size(269, 22)
        Me.mnuReorderColumn.Text = "&Reorder"
        '
        'mnuColClearSort
        '
        Me.mnuColClearSort.Image = My.Resources.Resources.brush
        Me.mnuColClearSort.Name = "mnuColClearSort"
        Me.mnuColClearSort.Size = New System.Drawing.Size(269, 22)
        Me.mnuColClearSort.Text = "Clear S&ort"
        '
        'mnuCopyValueHeader
        '
        Me.mnuCopyValueHeader.Image = My.Resources.Resources.copy
        Me.mnuCopyValueHeader.Name = "mnuCopyValueHeader"
        Me.mnuCopyValueHeader.Size = New System.Drawing.Size(269, 22)
        Me.mnuCopyValueHeader.Text = "Copy value to row &header"
        '
        'mnuColReplicate
        '
        Me.mnuColReplicate.Image = My.Resources.Resources.copy
        Me.mnuColReplicate.Name = "mnuColReplicate"
        Me.mnuColReplicate.Size = New System.Drawing.Size(269, 22)
        Me.mnuColReplicate.Text = "Replica&te values to another column..."
        '
        'mnuColConvNum
        '
        Me.mnuColConvNum.Image = My.Resources.Resources.right_arrow
        Me.mnuColConvNum.Name = "mnuColConvNum"
        Me.mnuColConvNum.Size = New System.Drawing.Size(269, 22)
        Me.mnuColConvNum.Text = "Convert to &Number (for Sort)..."
        '
        'mnuDeleteColumn
        '
        Me.mnuDeleteColumn.Image = My.Resources.Resources.column_delete
        Me.mnuDeleteColumn.Name = "mnuDeleteColumn"
        Me.mnuDeleteColumn.Size = New System.Drawing.Size(269, 22)
        Me.mnuDeleteColumn.Text = "&Delete column..."
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(266, 6)
        '
        'mnuColumnSum
        '
        Me.mnuColumnSum.Image = My.Resources.Resources.sum1
        Me.mnuColumnSum.Name = "mnuColumnSum"
        Me.mnuColumnSum.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mnuColumnSum.Size = New System.Drawing.Size(269, 22)
        Me.mnuColumnSum.Text = "&Sum..."
        '
        'mnuSumAbove
        '
        Me.mnuSumAbove.Image = My.Resources.Resources.sum1
        Me.mnuSumAbove.Name = "mnuSumAbove"
        Me.mnuSumAbove.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuSumAbove.Size = New System.Drawing.Size(269, 22)
        Me.mnuSumAbove.Text = "Sum A&bove"
        '
        'mnuGroupBy
        '
        Me.mnuGroupBy.Image = My.Resources.Resources.group
        Me.mnuGroupBy.Name = "mnuGroupBy"
        Me.mnuGroupBy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.mnuGroupBy.Size = New System.Drawing.Size(269, 22)
        Me.mnuGroupBy.Text = "Grou&p by..."
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(266, 6)
        '
        'mnuColumnBulkUpdate
        '
        Me.mnuColumnBulkUpdate.Image = My.Resources.Resources.data_table
        Me.mnuColumnBulkUpdate.Name = "mnuColumnBulkUpdate"
        Me.mnuColumnBulkUpdate.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.mnuColumnBulkUpdate.Size = New System.Drawing.Size(269, 22)
        Me.mnuColumnBulkUpdate.Text = "&Bulk update..."
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(266, 6)
        '
        'mnuPlot
        '
        Me.mnuPlot.Image = My.Resources.Resources.line_chart
        Me.mnuPlot.Name = "mnuPlot"
        Me.mnuPlot.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuPlot.Size = New System.Drawing.Size(269, 22)
        Me.mnuPlot.Text = "&Plot"
        '
        'mnuCell
        '
        Me.mnuCell.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCellEdit, Me.mnuCellMark, Me.mnuCellCopyAbove, Me.mnuCellFormat})
        Me.mnuCell.Name = "mnuCell"
        Me.mnuCell.Size = New System.Drawing.Size(39, 20)
        Me.mnuCell.Text = "Ce&ll"
        '
        'mnuCellEdit
        '
        Me.mnuCellEdit.Image = My.Resources.Resources.pencil
        Me.mnuCellEdit.Name = "mnuCellEdit"
        Me.mnuCellEdit.Size = New System.Drawing.Size(185, 22)
        Me.mnuCellEdit.Text = "Edit"
        '
        'mnuCellMark
        '
        Me.mnuCellMark.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GreenToolStripMenuItem, Me.OrangeToolStripMenuItem, Me.RedToolStripMenuItem, Me.BlueToolStripMenuItem})
        Me.mnuCellMark.Image = My.Resources.Resources.color
        Me.mnuCellMark.Name = "mnuCellMark"
        Me.mnuCellMark.Size = New System.Drawing.Size(185, 22)
        Me.mnuCellMark.Text = "&Mark current cell"
        '
        'GreenToolStripMenuItem
        '
        Me.GreenToolStripMenuItem.Image = My.Resources.Resources.green
        Me.GreenToolStripMenuItem.Name = "GreenToolStripMenuItem"
        Me.GreenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.GreenToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.GreenToolStripMenuItem.Text = "Green"
        '
        'OrangeToolStripMenuItem
        '
        Me.OrangeToolStripMenuItem.Image = My.Resources.Resources.orange
        Me.OrangeToolStripMenuItem.Name = "OrangeToolStripMenuItem"
        Me.OrangeToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys)
        Me.OrangeToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.OrangeToolStripMenuItem.Text = "Orange"
        '
        'RedToolStripMenuItem
        '
        Me.RedToolStripMenuItem.Image = My.Resources.Resources.red
        Me.RedToolStripMenuItem.Name = "RedToolStripMenuItem"
        Me.RedToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D3), System.Windows.Forms.Keys)
        Me.RedToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.RedToolStripMenuItem.Text = "Red"
        '
        'BlueToolStripMenuItem
        '
        Me.BlueToolStripMenuItem.Image = My.Resources.Resources.blue
        Me.BlueToolStripMenuItem.Name = "BlueToolStripMenuItem"
        Me.BlueToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D4), System.Windows.Forms.Keys)
        Me.BlueToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.BlueToolStripMenuItem.Text = "Blue"
        '
        'mnuCellCopyAbove
        '
        Me.mnuCellCopyAbove.Image = My.Resources.Resources.up_arrow
        Me.mnuCellCopyAbove.Name = "mnuCellCopyAbove"
        Me.mnuCellCopyAbove.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.mnuCellCopyAbove.Size = New System.Drawing.Size(185, 22)
        Me.mnuCellCopyAbove.Text = "Co&py from above"
        '
        'mnuCellFormat
        '
        Me.mnuCellFormat.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCellFormatBold, Me.mnuCellFormatClear})
        Me.mnuCellFormat.Image = My.Resources.Resources.bold
        Me.mnuCellFormat.Name = "mnuCellFormat"
        Me.mnuCellFormat.Size = New System.Drawing.Size(185, 22)
        Me.mnuCellFormat.Text = "&Format"
        '
        'mnuCellFormatBold
        '
        Me.mnuCellFormatBold.Name = "mnuCellFormatBold"
        Me.mnuCellFormatBold.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.mnuCellFormatBold.Size = New System.Drawing.Size(140, 22)
        Me.mnuCellFormatBold.Text = "&Bold"
        '
        'mnuCellFormatClear
        '
        Me.mnuCellFormatClear.Name = "mnuCellFormatClear"
        Me.mnuCellFormatClear.Size = New System.Drawing.Size(140, 22)
        Me.mnuCellFormatClear.Text = "Clear &format"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpAbout, Me.mnuHelpHow})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Image = My.Resources.Resources.info
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(162, 22)
        Me.mnuHelpAbout.Text = "&About"
        '
        'mnuHelpHow
        '
        Me.mnuHelpHow.Image = My.Resources.Resources.book
        Me.mnuHelpHow.Name = "mnuHelpHow"
        Me.mnuHelpHow.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuHelpHow.Size = New System.Drawing.Size(162, 22)
        Me.mnuHelpHow.Text = "&How to use..."
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 477)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 10, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(512, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(23, 17)
        Me.ToolStripStatusLabel1.Text = "OK"
        '
        'dgv
        '
        Me.dgv.AllowUserToOrderColumns = True
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgv.Location = New System.Drawing.Point(20, 37)
        Me.dgv.Margin = New System.Windows.Forms.Padding(2)
        Me.dgv.Name = "dgv"
        Me.dgv.RowTemplate.Height = 24
        Me.dgv.Size = New System.Drawing.Size(464, 414)
        Me.dgv.TabIndex = 2
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'pixSave
        '
        Me.pixSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pixSave.Location = New System.Drawing.Point(491, 4)
        Me.pixSave.Name = "pixSave"
        Me.pixSave.Size = New System.Drawing.Size(16, 16)
        Me.pixSave.TabIndex = 4
        Me.pixSave.TabStop = False
        '
        'chkAutoSave
        '
        Me.chkAutoSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAutoSave.AutoSize = True
        Me.chkAutoSave.Location = New System.Drawing.Point(404, 4)
        Me.chkAutoSave.Name = "chkAutoSave"
        Me.chkAutoSave.Size = New System.Drawing.Size(76, 17)
        Me.chkAutoSave.TabIndex = 5
        Me.chkAutoSave.Text = "Auto Save"
        Me.chkAutoSave.UseVisualStyleBackColor = True
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Image = My.Resources.Resources.filter
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(16, 17)
        '
        'frmTextGrid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(512, 499)
        Me.Controls.Add(Me.chkAutoSave)
        Me.Controls.Add(Me.pixSave)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmTextGrid"
        Me.Text = "Text Grid"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pixSave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
