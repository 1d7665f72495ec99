Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents treeMain As System.Windows.Forms.TreeView
    Friend WithEvents imglstTree As System.Windows.Forms.ImageList
    Friend WithEvents stbarMain As System.Windows.Forms.StatusBar
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPath As System.Windows.Forms.ColumnHeader
    Friend WithEvents mnuitmSaveAs As System.Windows.Forms.MenuItem
    Friend WithEvents stpanMessages As System.Windows.Forms.StatusBarPanel
    Friend WithEvents stpanCDsCount As System.Windows.Forms.StatusBarPanel
    Friend WithEvents mnuitmSettings As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents conmnuTree As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuitmFileNew As System.Windows.Forms.MenuItem
    Friend WithEvents conmnuitmAddCD As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitmItem As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitmItemAdd As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitmItemRemove As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitmExpend As System.Windows.Forms.MenuItem
    Friend WithEvents btnCloseSearchResults As System.Windows.Forms.Button
    Friend WithEvents lblT1 As System.Windows.Forms.Label
    Friend WithEvents panMainScreen As System.Windows.Forms.Panel
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents panSearchResults As System.Windows.Forms.Panel
    Friend WithEvents conmnuitmExpend As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitmSearch As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitmCollapseAll As System.Windows.Forms.MenuItem
    Friend WithEvents conmnuitmRename As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitmFileSave As System.Windows.Forms.MenuItem
    Friend WithEvents conmnuitmRemove As System.Windows.Forms.MenuItem
    Friend WithEvents tmrMarshal As System.Windows.Forms.Timer
    Friend WithEvents mnuitmExpendAll As System.Windows.Forms.MenuItem
    Friend WithEvents conmnuitmAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitmFile As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents conmnuitmCollapseAll As System.Windows.Forms.MenuItem
    Friend WithEvents conmnuitmExpendAll As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitmFileOpen As System.Windows.Forms.MenuItem
    Friend WithEvents stpanSearchResultCount As System.Windows.Forms.StatusBarPanel
    Friend WithEvents panProgress As System.Windows.Forms.Panel
    Friend WithEvents btnStopThread As System.Windows.Forms.Button
    Friend WithEvents mnuitmSearchForItem As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitmItemEdit As System.Windows.Forms.MenuItem
    Friend WithEvents ToolTipMain As System.Windows.Forms.ToolTip
    Friend WithEvents stpanItemsCount As System.Windows.Forms.StatusBarPanel
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents lstSearchResults As System.Windows.Forms.ListView
    Friend WithEvents conmnuitmPrintCover As System.Windows.Forms.MenuItem
    Friend WithEvents colCDNum As System.Windows.Forms.ColumnHeader
    Friend WithEvents mnuitmOpenRecent As System.Windows.Forms.MenuItem
    Friend WithEvents mnuitmHideResults As System.Windows.Forms.MenuItem
    Friend WithEvents prgMain As System.Windows.Forms.ProgressBar
    Friend WithEvents mnuitmFileExit As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.treeMain = New System.Windows.Forms.TreeView
        Me.conmnuTree = New System.Windows.Forms.ContextMenu
        Me.conmnuitmAddCD = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.conmnuitmRename = New System.Windows.Forms.MenuItem
        Me.conmnuitmRemove = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.conmnuitmExpend = New System.Windows.Forms.MenuItem
        Me.conmnuitmExpendAll = New System.Windows.Forms.MenuItem
        Me.conmnuitmCollapseAll = New System.Windows.Forms.MenuItem
        Me.conmnuitmPrintCover = New System.Windows.Forms.MenuItem
        Me.imglstTree = New System.Windows.Forms.ImageList(Me.components)
        Me.stbarMain = New System.Windows.Forms.StatusBar
        Me.stpanItemsCount = New System.Windows.Forms.StatusBarPanel
        Me.stpanCDsCount = New System.Windows.Forms.StatusBarPanel
        Me.stpanSearchResultCount = New System.Windows.Forms.StatusBarPanel
        Me.stpanMessages = New System.Windows.Forms.StatusBarPanel
        Me.mnuMain = New System.Windows.Forms.MainMenu
        Me.mnuitmFile = New System.Windows.Forms.MenuItem
        Me.mnuitmFileNew = New System.Windows.Forms.MenuItem
        Me.mnuitmFileOpen = New System.Windows.Forms.MenuItem
        Me.mnuitmOpenRecent = New System.Windows.Forms.MenuItem
        Me.mnuitmFileSave = New System.Windows.Forms.MenuItem
        Me.mnuitmSaveAs = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuitmSettings = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuitmFileExit = New System.Windows.Forms.MenuItem
        Me.mnuitmItem = New System.Windows.Forms.MenuItem
        Me.mnuitmItemAdd = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.mnuitmItemEdit = New System.Windows.Forms.MenuItem
        Me.mnuitmItemRemove = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.mnuitmExpend = New System.Windows.Forms.MenuItem
        Me.mnuitmExpendAll = New System.Windows.Forms.MenuItem
        Me.mnuitmCollapseAll = New System.Windows.Forms.MenuItem
        Me.mnuitmSearch = New System.Windows.Forms.MenuItem
        Me.mnuitmSearchForItem = New System.Windows.Forms.MenuItem
        Me.mnuitmHideResults = New System.Windows.Forms.MenuItem
        Me.tmrMarshal = New System.Windows.Forms.Timer(Me.components)
        Me.panProgress = New System.Windows.Forms.Panel
        Me.prgMain = New System.Windows.Forms.ProgressBar
        Me.btnStopThread = New System.Windows.Forms.Button
        Me.ToolTipMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.panSearchResults = New System.Windows.Forms.Panel
        Me.btnCloseSearchResults = New System.Windows.Forms.Button
        Me.lstSearchResults = New System.Windows.Forms.ListView
        Me.colName = New System.Windows.Forms.ColumnHeader
        Me.colCDNum = New System.Windows.Forms.ColumnHeader
        Me.colPath = New System.Windows.Forms.ColumnHeader
        Me.lblT1 = New System.Windows.Forms.Label
        Me.panMainScreen = New System.Windows.Forms.Panel
        Me.conmnuitmAbout = New System.Windows.Forms.MenuItem
        CType(Me.stpanItemsCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stpanCDsCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stpanSearchResultCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stpanMessages, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panProgress.SuspendLayout()
        Me.panSearchResults.SuspendLayout()
        Me.panMainScreen.SuspendLayout()
        Me.SuspendLayout()
        '
        'treeMain
        '
        Me.treeMain.AllowDrop = True
        Me.treeMain.ContextMenu = Me.conmnuTree
        Me.treeMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.treeMain.ImageList = Me.imglstTree
        Me.treeMain.Indent = 19
        Me.treeMain.ItemHeight = 16
        Me.treeMain.Location = New System.Drawing.Point(0, 0)
        Me.treeMain.Name = "treeMain"
        Me.treeMain.Size = New System.Drawing.Size(736, 392)
        Me.treeMain.Sorted = True
        Me.treeMain.TabIndex = 0
        '
        'conmnuTree
        '
        Me.conmnuTree.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.conmnuitmAddCD, Me.MenuItem4, Me.conmnuitmRename, Me.conmnuitmRemove, Me.MenuItem2, Me.conmnuitmExpend, Me.conmnuitmPrintCover})
        '
        'conmnuitmAddCD
        '
        Me.conmnuitmAddCD.Index = 0
        Me.conmnuitmAddCD.Shortcut = System.Windows.Forms.Shortcut.Ins
        Me.conmnuitmAddCD.Text = "Add CD\DVD"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "-"
        '
        'conmnuitmRename
        '
        Me.conmnuitmRename.Index = 2
        Me.conmnuitmRename.Text = "Edit"
        '
        'conmnuitmRemove
        '
        Me.conmnuitmRemove.Index = 3
        Me.conmnuitmRemove.Shortcut = System.Windows.Forms.Shortcut.Del
        Me.conmnuitmRemove.Text = "Remove"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 4
        Me.MenuItem2.Text = "-"
        '
        'conmnuitmExpend
        '
        Me.conmnuitmExpend.Index = 5
        Me.conmnuitmExpend.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.conmnuitmExpendAll, Me.conmnuitmCollapseAll})
        Me.conmnuitmExpend.Text = "Expend"
        '
        'conmnuitmExpendAll
        '
        Me.conmnuitmExpendAll.Index = 0
        Me.conmnuitmExpendAll.Text = "Expend All"
        '
        'conmnuitmCollapseAll
        '
        Me.conmnuitmCollapseAll.Index = 1
        Me.conmnuitmCollapseAll.Text = "Collapse All"
        '
        'conmnuitmPrintCover
        '
        Me.conmnuitmPrintCover.Index = 6
        Me.conmnuitmPrintCover.Text = "Print Cover"
        '
        'imglstTree
        '
        Me.imglstTree.ImageSize = New System.Drawing.Size(16, 16)
        Me.imglstTree.ImageStream = CType(resources.GetObject("imglstTree.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglstTree.TransparentColor = System.Drawing.Color.Transparent
        '
        'stbarMain
        '
        Me.stbarMain.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.stbarMain.Location = New System.Drawing.Point(0, 412)
        Me.stbarMain.Name = "stbarMain"
        Me.stbarMain.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.stpanItemsCount, Me.stpanCDsCount, Me.stpanSearchResultCount, Me.stpanMessages})
        Me.stbarMain.ShowPanels = True
        Me.stbarMain.Size = New System.Drawing.Size(736, 22)
        Me.stbarMain.TabIndex = 1
        Me.stbarMain.Text = "StatusBar1"
        '
        'stpanItemsCount
        '
        Me.stpanItemsCount.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.stpanItemsCount.Text = "0"
        Me.stpanItemsCount.Width = 45
        '
        'stpanCDsCount
        '
        Me.stpanCDsCount.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.stpanCDsCount.Text = "0"
        Me.stpanCDsCount.Width = 45
        '
        'stpanSearchResultCount
        '
        Me.stpanSearchResultCount.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.stpanSearchResultCount.Text = "0"
        Me.stpanSearchResultCount.Width = 45
        '
        'stpanMessages
        '
        Me.stpanMessages.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.stpanMessages.Width = 585
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuitmFile, Me.mnuitmItem, Me.mnuitmSearch, Me.conmnuitmAbout})
        '
        'mnuitmFile
        '
        Me.mnuitmFile.Index = 0
        Me.mnuitmFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuitmFileNew, Me.mnuitmFileOpen, Me.mnuitmOpenRecent, Me.mnuitmFileSave, Me.mnuitmSaveAs, Me.MenuItem1, Me.mnuitmSettings, Me.MenuItem3, Me.mnuitmFileExit})
        Me.mnuitmFile.Text = "&File"
        '
        'mnuitmFileNew
        '
        Me.mnuitmFileNew.Index = 0
        Me.mnuitmFileNew.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.mnuitmFileNew.Text = "New"
        '
        'mnuitmFileOpen
        '
        Me.mnuitmFileOpen.Index = 1
        Me.mnuitmFileOpen.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.mnuitmFileOpen.Text = "&Open"
        '
        'mnuitmOpenRecent
        '
        Me.mnuitmOpenRecent.Index = 2
        Me.mnuitmOpenRecent.Text = "Open Recent"
        '
        'mnuitmFileSave
        '
        Me.mnuitmFileSave.Index = 3
        Me.mnuitmFileSave.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.mnuitmFileSave.Text = "&Save"
        '
        'mnuitmSaveAs
        '
        Me.mnuitmSaveAs.Index = 4
        Me.mnuitmSaveAs.Text = "Save As"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 5
        Me.MenuItem1.Text = "-"
        '
        'mnuitmSettings
        '
        Me.mnuitmSettings.Index = 6
        Me.mnuitmSettings.Shortcut = System.Windows.Forms.Shortcut.F10
        Me.mnuitmSettings.Text = "Settings"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 7
        Me.MenuItem3.Text = "-"
        '
        'mnuitmFileExit
        '
        Me.mnuitmFileExit.Index = 8
        Me.mnuitmFileExit.Text = "Exit"
        '
        'mnuitmItem
        '
        Me.mnuitmItem.Index = 1
        Me.mnuitmItem.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuitmItemAdd, Me.MenuItem8, Me.mnuitmItemEdit, Me.mnuitmItemRemove, Me.MenuItem7, Me.mnuitmExpend})
        Me.mnuitmItem.Text = "Item"
        '
        'mnuitmItemAdd
        '
        Me.mnuitmItemAdd.Index = 0
        Me.mnuitmItemAdd.Text = "Add CD\DVD"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 1
        Me.MenuItem8.Text = "-"
        '
        'mnuitmItemEdit
        '
        Me.mnuitmItemEdit.Index = 2
        Me.mnuitmItemEdit.Text = "Edit"
        '
        'mnuitmItemRemove
        '
        Me.mnuitmItemRemove.Index = 3
        Me.mnuitmItemRemove.Text = "Remove"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 4
        Me.MenuItem7.Text = "-"
        '
        'mnuitmExpend
        '
        Me.mnuitmExpend.Index = 5
        Me.mnuitmExpend.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuitmExpendAll, Me.mnuitmCollapseAll})
        Me.mnuitmExpend.Text = "Expend"
        '
        'mnuitmExpendAll
        '
        Me.mnuitmExpendAll.Index = 0
        Me.mnuitmExpendAll.Text = "Expend All"
        '
        'mnuitmCollapseAll
        '
        Me.mnuitmCollapseAll.Index = 1
        Me.mnuitmCollapseAll.Text = "Collapse All"
        '
        'mnuitmSearch
        '
        Me.mnuitmSearch.Index = 2
        Me.mnuitmSearch.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuitmSearchForItem, Me.mnuitmHideResults})
        Me.mnuitmSearch.Text = "Search"
        '
        'mnuitmSearchForItem
        '
        Me.mnuitmSearchForItem.Index = 0
        Me.mnuitmSearchForItem.Shortcut = System.Windows.Forms.Shortcut.F6
        Me.mnuitmSearchForItem.Text = "Search for item"
        '
        'mnuitmHideResults
        '
        Me.mnuitmHideResults.Enabled = False
        Me.mnuitmHideResults.Index = 1
        Me.mnuitmHideResults.Text = "Hide results panel"
        '
        'tmrMarshal
        '
        Me.tmrMarshal.Interval = 20
        '
        'panProgress
        '
        Me.panProgress.Controls.Add(Me.prgMain)
        Me.panProgress.Controls.Add(Me.btnStopThread)
        Me.panProgress.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panProgress.Location = New System.Drawing.Point(0, 392)
        Me.panProgress.Name = "panProgress"
        Me.panProgress.Size = New System.Drawing.Size(736, 20)
        Me.panProgress.TabIndex = 3
        '
        'prgMain
        '
        Me.prgMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.prgMain.Location = New System.Drawing.Point(0, 0)
        Me.prgMain.Name = "prgMain"
        Me.prgMain.Size = New System.Drawing.Size(688, 20)
        Me.prgMain.TabIndex = 4
        '
        'btnStopThread
        '
        Me.btnStopThread.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnStopThread.Enabled = False
        Me.btnStopThread.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnStopThread.Location = New System.Drawing.Point(688, 0)
        Me.btnStopThread.Name = "btnStopThread"
        Me.btnStopThread.Size = New System.Drawing.Size(48, 20)
        Me.btnStopThread.TabIndex = 3
        Me.btnStopThread.Text = "STOP"
        '
        'ToolTipMain
        '
        Me.ToolTipMain.AutoPopDelay = 3000
        Me.ToolTipMain.InitialDelay = 500
        Me.ToolTipMain.ReshowDelay = 100
        '
        'panSearchResults
        '
        Me.panSearchResults.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panSearchResults.Controls.Add(Me.btnCloseSearchResults)
        Me.panSearchResults.Controls.Add(Me.lstSearchResults)
        Me.panSearchResults.Controls.Add(Me.lblT1)
        Me.panSearchResults.Dock = System.Windows.Forms.DockStyle.Right
        Me.panSearchResults.Location = New System.Drawing.Point(384, 0)
        Me.panSearchResults.Name = "panSearchResults"
        Me.panSearchResults.Size = New System.Drawing.Size(352, 392)
        Me.panSearchResults.TabIndex = 4
        '
        'btnCloseSearchResults
        '
        Me.btnCloseSearchResults.Location = New System.Drawing.Point(8, 320)
        Me.btnCloseSearchResults.Name = "btnCloseSearchResults"
        Me.btnCloseSearchResults.Size = New System.Drawing.Size(112, 32)
        Me.btnCloseSearchResults.TabIndex = 2
        Me.btnCloseSearchResults.Text = "Hide"
        '
        'lstSearchResults
        '
        Me.lstSearchResults.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colCDNum, Me.colPath})
        Me.lstSearchResults.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lstSearchResults.Location = New System.Drawing.Point(8, 32)
        Me.lstSearchResults.Name = "lstSearchResults"
        Me.lstSearchResults.Size = New System.Drawing.Size(336, 280)
        Me.lstSearchResults.SmallImageList = Me.imglstTree
        Me.lstSearchResults.StateImageList = Me.imglstTree
        Me.lstSearchResults.TabIndex = 1
        Me.lstSearchResults.View = System.Windows.Forms.View.Details
        '
        'colName
        '
        Me.colName.Text = "Name"
        Me.colName.Width = 141
        '
        'colCDNum
        '
        Me.colCDNum.Text = "CD#"
        Me.colCDNum.Width = 55
        '
        'colPath
        '
        Me.colPath.Text = "Full Path"
        Me.colPath.Width = 172
        '
        'lblT1
        '
        Me.lblT1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblT1.Location = New System.Drawing.Point(8, 8)
        Me.lblT1.Name = "lblT1"
        Me.lblT1.Size = New System.Drawing.Size(344, 16)
        Me.lblT1.TabIndex = 0
        Me.lblT1.Text = "Search Results"
        Me.lblT1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panMainScreen
        '
        Me.panMainScreen.Controls.Add(Me.panSearchResults)
        Me.panMainScreen.Controls.Add(Me.treeMain)
        Me.panMainScreen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panMainScreen.Location = New System.Drawing.Point(0, 0)
        Me.panMainScreen.Name = "panMainScreen"
        Me.panMainScreen.Size = New System.Drawing.Size(736, 392)
        Me.panMainScreen.TabIndex = 5
        '
        'conmnuitmAbout
        '
        Me.conmnuitmAbout.Index = 3
        Me.conmnuitmAbout.Text = "About"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(736, 434)
        Me.Controls.Add(Me.panMainScreen)
        Me.Controls.Add(Me.panProgress)
        Me.Controls.Add(Me.stbarMain)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mnuMain
        Me.MinimumSize = New System.Drawing.Size(744, 461)
        Me.Name = "frmMain"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "CDDB"
        CType(Me.stpanItemsCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stpanCDsCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stpanSearchResultCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stpanMessages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panProgress.ResumeLayout(False)
        Me.panSearchResults.ResumeLayout(False)
        Me.panMainScreen.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
