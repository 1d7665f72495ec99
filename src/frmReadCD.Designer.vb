Partial Class frmReadCD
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

    Friend WithEvents lblT5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkExtraInfo As System.Windows.Forms.CheckBox
    Friend WithEvents btnReadCD As System.Windows.Forms.Button
    Friend WithEvents grpSettings As System.Windows.Forms.GroupBox
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents lstDrives As System.Windows.Forms.ListView
    Friend WithEvents conmnuitmFileTypeSelectNone As System.Windows.Forms.MenuItem
    Friend WithEvents lblT1 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblT2 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblT4 As System.Windows.Forms.Label
    Friend WithEvents lblT3 As System.Windows.Forms.Label
    Friend WithEvents lstFileTypes As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents conmnuitmFileTypeSelectAll As System.Windows.Forms.MenuItem
    Friend WithEvents conmnuitmFileTypeRemove As System.Windows.Forms.MenuItem
    Friend WithEvents conmnuitmFileTypeAdd As System.Windows.Forms.MenuItem
    Friend WithEvents chkRemoveEmptyFolder As System.Windows.Forms.CheckBox
    Friend WithEvents picIconPreview As System.Windows.Forms.PictureBox
    Friend WithEvents lstIcons As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents conmnuFileTypes As System.Windows.Forms.ContextMenu
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents numCDIndex As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkFolderTime As System.Windows.Forms.CheckBox
    Friend WithEvents lblCDnumber As System.Windows.Forms.Label
    Friend WithEvents conmnuitmCDDevicesRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents conmnuCDDevices As System.Windows.Forms.ContextMenu
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents grpHelp As System.Windows.Forms.GroupBox
    Friend WithEvents txtExtraInfoString As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("MP3")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("JPG")
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("MOV")
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("MPG")
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("AVI")
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("ZIP")
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("RAR")
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("EXE")
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmReadCD))
        Me.btnReadCD = New System.Windows.Forms.Button
        Me.grpSettings = New System.Windows.Forms.GroupBox
        Me.numCDIndex = New System.Windows.Forms.NumericUpDown
        Me.lblCDnumber = New System.Windows.Forms.Label
        Me.lstIcons = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblT5 = New System.Windows.Forms.Label
        Me.lstFileTypes = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.conmnuFileTypes = New System.Windows.Forms.ContextMenu
        Me.conmnuitmFileTypeAdd = New System.Windows.Forms.MenuItem
        Me.conmnuitmFileTypeRemove = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.conmnuitmFileTypeSelectAll = New System.Windows.Forms.MenuItem
        Me.conmnuitmFileTypeSelectNone = New System.Windows.Forms.MenuItem
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblT1 = New System.Windows.Forms.Label
        Me.lstDrives = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.conmnuCDDevices = New System.Windows.Forms.ContextMenu
        Me.conmnuitmCDDevicesRefresh = New System.Windows.Forms.MenuItem
        Me.lblT2 = New System.Windows.Forms.Label
        Me.lblT3 = New System.Windows.Forms.Label
        Me.picIconPreview = New System.Windows.Forms.PictureBox
        Me.lblT4 = New System.Windows.Forms.Label
        Me.chkRemoveEmptyFolder = New System.Windows.Forms.CheckBox
        Me.chkFolderTime = New System.Windows.Forms.CheckBox
        Me.txtExtraInfoString = New System.Windows.Forms.TextBox
        Me.chkExtraInfo = New System.Windows.Forms.CheckBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpHelp = New System.Windows.Forms.GroupBox
        Me.lblHelp = New System.Windows.Forms.Label
        Me.grpSettings.SuspendLayout()
        CType(Me.numCDIndex, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpHelp.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnReadCD
        '
        Me.btnReadCD.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReadCD.Location = New System.Drawing.Point(576, 16)
        Me.btnReadCD.Name = "btnReadCD"
        Me.btnReadCD.Size = New System.Drawing.Size(96, 40)
        Me.btnReadCD.TabIndex = 7
        Me.btnReadCD.Text = "Read"
        '
        'grpSettings
        '
        Me.grpSettings.Controls.Add(Me.numCDIndex)
        Me.grpSettings.Controls.Add(Me.lblCDnumber)
        Me.grpSettings.Controls.Add(Me.lstIcons)
        Me.grpSettings.Controls.Add(Me.Label1)
        Me.grpSettings.Controls.Add(Me.lblT5)
        Me.grpSettings.Controls.Add(Me.lstFileTypes)
        Me.grpSettings.Controls.Add(Me.txtName)
        Me.grpSettings.Controls.Add(Me.lblT1)
        Me.grpSettings.Controls.Add(Me.lstDrives)
        Me.grpSettings.Controls.Add(Me.lblT2)
        Me.grpSettings.Controls.Add(Me.lblT3)
        Me.grpSettings.Controls.Add(Me.picIconPreview)
        Me.grpSettings.Controls.Add(Me.lblT4)
        Me.grpSettings.Controls.Add(Me.chkRemoveEmptyFolder)
        Me.grpSettings.Controls.Add(Me.chkFolderTime)
        Me.grpSettings.Controls.Add(Me.txtExtraInfoString)
        Me.grpSettings.Controls.Add(Me.chkExtraInfo)
        Me.grpSettings.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSettings.Location = New System.Drawing.Point(8, 8)
        Me.grpSettings.Name = "grpSettings"
        Me.grpSettings.Size = New System.Drawing.Size(560, 400)
        Me.grpSettings.TabIndex = 2
        Me.grpSettings.TabStop = False
        Me.grpSettings.Text = "Settings"
        '
        'numCDIndex
        '
        Me.numCDIndex.Location = New System.Drawing.Point(304, 88)
        Me.numCDIndex.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.numCDIndex.Name = "numCDIndex"
        Me.numCDIndex.Size = New System.Drawing.Size(64, 22)
        Me.numCDIndex.TabIndex = 2
        Me.numCDIndex.Tag = ""
        '
        'lblCDnumber
        '
        Me.lblCDnumber.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblCDnumber.Location = New System.Drawing.Point(304, 72)
        Me.lblCDnumber.Name = "lblCDnumber"
        Me.lblCDnumber.Size = New System.Drawing.Size(64, 16)
        Me.lblCDnumber.TabIndex = 11
        Me.lblCDnumber.Text = "CD Index"
        Me.lblCDnumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstIcons
        '
        Me.lstIcons.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3})
        Me.lstIcons.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstIcons.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstIcons.Location = New System.Drawing.Point(16, 232)
        Me.lstIcons.MultiSelect = False
        Me.lstIcons.Name = "lstIcons"
        Me.lstIcons.Size = New System.Drawing.Size(280, 152)
        Me.lstIcons.TabIndex = 11
        Me.lstIcons.View = System.Windows.Forms.View.List
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Width = 16
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 216)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(280, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Icons"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblT5
        '
        Me.lblT5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT5.Location = New System.Drawing.Point(384, 72)
        Me.lblT5.Name = "lblT5"
        Me.lblT5.Size = New System.Drawing.Size(64, 16)
        Me.lblT5.TabIndex = 9
        Me.lblT5.Text = "CD Icon"
        Me.lblT5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstFileTypes
        '
        Me.lstFileTypes.CheckBoxes = True
        Me.lstFileTypes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.lstFileTypes.ContextMenu = Me.conmnuFileTypes
        Me.lstFileTypes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFileTypes.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        ListViewItem1.Checked = True
        ListViewItem1.StateImageIndex = 1
        ListViewItem2.StateImageIndex = 0
        ListViewItem3.StateImageIndex = 0
        ListViewItem4.StateImageIndex = 0
        ListViewItem5.StateImageIndex = 0
        ListViewItem6.StateImageIndex = 0
        ListViewItem7.StateImageIndex = 0
        ListViewItem8.StateImageIndex = 0
        Me.lstFileTypes.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8})
        Me.lstFileTypes.Location = New System.Drawing.Point(176, 40)
        Me.lstFileTypes.Name = "lstFileTypes"
        Me.lstFileTypes.Size = New System.Drawing.Size(120, 168)
        Me.lstFileTypes.TabIndex = 10
        Me.lstFileTypes.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 100
        '
        'conmnuFileTypes
        '
        Me.conmnuFileTypes.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.conmnuitmFileTypeAdd, Me.conmnuitmFileTypeRemove, Me.MenuItem5, Me.conmnuitmFileTypeSelectAll, Me.conmnuitmFileTypeSelectNone})
        '
        'conmnuitmFileTypeAdd
        '
        Me.conmnuitmFileTypeAdd.Index = 0
        Me.conmnuitmFileTypeAdd.Shortcut = System.Windows.Forms.Shortcut.Ins
        Me.conmnuitmFileTypeAdd.Text = "Add"
        '
        'conmnuitmFileTypeRemove
        '
        Me.conmnuitmFileTypeRemove.Index = 1
        Me.conmnuitmFileTypeRemove.Shortcut = System.Windows.Forms.Shortcut.Del
        Me.conmnuitmFileTypeRemove.Text = "Remove"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 2
        Me.MenuItem5.Text = "-"
        '
        'conmnuitmFileTypeSelectAll
        '
        Me.conmnuitmFileTypeSelectAll.Index = 3
        Me.conmnuitmFileTypeSelectAll.Shortcut = System.Windows.Forms.Shortcut.CtrlA
        Me.conmnuitmFileTypeSelectAll.Text = "Select All"
        '
        'conmnuitmFileTypeSelectNone
        '
        Me.conmnuitmFileTypeSelectNone.Index = 4
        Me.conmnuitmFileTypeSelectNone.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftD
        Me.conmnuitmFileTypeSelectNone.Text = "Select None"
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(304, 40)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(240, 21)
        Me.txtName.TabIndex = 1
        Me.txtName.Text = "New Folder"
        '
        'lblT1
        '
        Me.lblT1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT1.Location = New System.Drawing.Point(16, 24)
        Me.lblT1.Name = "lblT1"
        Me.lblT1.Size = New System.Drawing.Size(144, 16)
        Me.lblT1.TabIndex = 1
        Me.lblT1.Text = "CD-Rom Devices"
        Me.lblT1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstDrives
        '
        Me.lstDrives.CheckBoxes = True
        Me.lstDrives.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader4})
        Me.lstDrives.ContextMenu = Me.conmnuCDDevices
        Me.lstDrives.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDrives.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstDrives.Location = New System.Drawing.Point(16, 40)
        Me.lstDrives.MultiSelect = False
        Me.lstDrives.Name = "lstDrives"
        Me.lstDrives.Size = New System.Drawing.Size(144, 168)
        Me.lstDrives.TabIndex = 9
        Me.lstDrives.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 30
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Width = 95
        '
        'conmnuCDDevices
        '
        Me.conmnuCDDevices.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.conmnuitmCDDevicesRefresh})
        '
        'conmnuitmCDDevicesRefresh
        '
        Me.conmnuitmCDDevicesRefresh.Index = 0
        Me.conmnuitmCDDevicesRefresh.Text = "Refresh"
        '
        'lblT2
        '
        Me.lblT2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT2.Location = New System.Drawing.Point(304, 24)
        Me.lblT2.Name = "lblT2"
        Me.lblT2.Size = New System.Drawing.Size(80, 16)
        Me.lblT2.TabIndex = 1
        Me.lblT2.Text = "CD Name:"
        Me.lblT2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblT3
        '
        Me.lblT3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT3.Location = New System.Drawing.Point(176, 24)
        Me.lblT3.Name = "lblT3"
        Me.lblT3.Size = New System.Drawing.Size(120, 16)
        Me.lblT3.TabIndex = 1
        Me.lblT3.Text = "File Types"
        Me.lblT3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picIconPreview
        '
        Me.picIconPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picIconPreview.Location = New System.Drawing.Point(384, 88)
        Me.picIconPreview.Name = "picIconPreview"
        Me.picIconPreview.Size = New System.Drawing.Size(64, 64)
        Me.picIconPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picIconPreview.TabIndex = 10
        Me.picIconPreview.TabStop = False
        '
        'lblT4
        '
        Me.lblT4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT4.Location = New System.Drawing.Point(312, 288)
        Me.lblT4.Name = "lblT4"
        Me.lblT4.Size = New System.Drawing.Size(232, 40)
        Me.lblT4.TabIndex = 1
        Me.lblT4.Text = "Info symbols: %A - Artist   %M - Album   %Y - Year   %D - Duration    %G - Genre " & _
            "  %N - Track num   %S - File size   %R  - Movie res"
        Me.lblT4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkRemoveEmptyFolder
        '
        Me.chkRemoveEmptyFolder.Checked = True
        Me.chkRemoveEmptyFolder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRemoveEmptyFolder.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRemoveEmptyFolder.Location = New System.Drawing.Point(312, 168)
        Me.chkRemoveEmptyFolder.Name = "chkRemoveEmptyFolder"
        Me.chkRemoveEmptyFolder.Size = New System.Drawing.Size(152, 16)
        Me.chkRemoveEmptyFolder.TabIndex = 3
        Me.chkRemoveEmptyFolder.Text = "Remove Empty Folders"
        '
        'chkFolderTime
        '
        Me.chkFolderTime.Checked = True
        Me.chkFolderTime.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFolderTime.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFolderTime.Location = New System.Drawing.Point(312, 232)
        Me.chkFolderTime.Name = "chkFolderTime"
        Me.chkFolderTime.Size = New System.Drawing.Size(200, 16)
        Me.chkFolderTime.TabIndex = 4
        Me.chkFolderTime.Text = "Add Total Time to Folder Title"
        '
        'txtExtraInfoString
        '
        Me.txtExtraInfoString.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExtraInfoString.Location = New System.Drawing.Point(312, 264)
        Me.txtExtraInfoString.Name = "txtExtraInfoString"
        Me.txtExtraInfoString.Size = New System.Drawing.Size(232, 21)
        Me.txtExtraInfoString.TabIndex = 6
        Me.txtExtraInfoString.Text = " [%D]"
        '
        'chkExtraInfo
        '
        Me.chkExtraInfo.Checked = True
        Me.chkExtraInfo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExtraInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExtraInfo.Location = New System.Drawing.Point(312, 200)
        Me.chkExtraInfo.Name = "chkExtraInfo"
        Me.chkExtraInfo.Size = New System.Drawing.Size(136, 16)
        Me.chkExtraInfo.TabIndex = 5
        Me.chkExtraInfo.Text = "Read Extra File Info"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(576, 72)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 40)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'grpHelp
        '
        Me.grpHelp.Controls.Add(Me.lblHelp)
        Me.grpHelp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.grpHelp.Location = New System.Drawing.Point(576, 120)
        Me.grpHelp.Name = "grpHelp"
        Me.grpHelp.Size = New System.Drawing.Size(96, 176)
        Me.grpHelp.TabIndex = 3
        Me.grpHelp.TabStop = False
        Me.grpHelp.Text = "Help"
        '
        'lblHelp
        '
        Me.lblHelp.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblHelp.Location = New System.Drawing.Point(8, 16)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(80, 152)
        Me.lblHelp.TabIndex = 0
        '
        'frmReadCD
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(682, 418)
        Me.Controls.Add(Me.grpHelp)
        Me.Controls.Add(Me.btnReadCD)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpSettings)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmReadCD"
        Me.Text = "Read CD"
        Me.grpSettings.ResumeLayout(False)
        CType(Me.numCDIndex, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpHelp.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
