Partial Class frmPrintCover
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
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents txtCDTitle As System.Windows.Forms.TextBox
    Friend WithEvents btnCacel As System.Windows.Forms.Button
    Friend WithEvents btnRefreshCover As System.Windows.Forms.Button
    Friend WithEvents btnSaveToFile As System.Windows.Forms.Button
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txtBackgroundImage As System.Windows.Forms.TextBox
    Friend WithEvents lblT4 As System.Windows.Forms.Label
    Friend WithEvents numPicBackX As System.Windows.Forms.NumericUpDown
    Friend WithEvents numPicBackY As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblT5 As System.Windows.Forms.Label
    Friend WithEvents numPicBackWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents numPicBackHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblT6 As System.Windows.Forms.Label
    Friend WithEvents lblT7 As System.Windows.Forms.Label
    Friend WithEvents numTitleX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents numTitleY As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numFoldersX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numFoldersY As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents grpTitle As System.Windows.Forms.GroupBox
    Friend WithEvents grpFolders As System.Windows.Forms.GroupBox
    Friend WithEvents picCDCover As System.Windows.Forms.PictureBox
    Friend WithEvents btnTitleFont As System.Windows.Forms.Button
    Friend WithEvents btnFolderFont As System.Windows.Forms.Button
    Friend WithEvents PD As System.Drawing.Printing.PrintDocument
    Friend WithEvents PPD As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents grpBackgroundImage As System.Windows.Forms.GroupBox
    Friend WithEvents chkAutoUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents btnFitToCover As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents numFoldersS As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpCoversTemp As System.Windows.Forms.GroupBox
    Friend WithEvents cmdCoverTemplate As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblTitleFont As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblFolderFont As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnSaveCoverTemp As System.Windows.Forms.Button
    Friend WithEvents btnOpenCoverTemplate As System.Windows.Forms.Button
    Friend WithEvents btnDeleteCoverTemplate As System.Windows.Forms.Button
    Friend WithEvents conmnuitmFoldersList As System.Windows.Forms.ContextMenu
    Friend WithEvents conmnuitmFolderAdd As System.Windows.Forms.MenuItem
    Friend WithEvents conmnuitmFolderRemove As System.Windows.Forms.MenuItem
    Friend WithEvents conmnuitmFolderClear As System.Windows.Forms.MenuItem
    Friend WithEvents lstFolders As System.Windows.Forms.ListBox
    Friend WithEvents lblItemMovableLabel As System.Windows.Forms.Label
    Friend WithEvents conmnuitmFolderRename As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents btnBrowseFolders As System.Windows.Forms.Button
    Friend WithEvents conmnuitmFoldersInsertBlank As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPrintCover))
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.txtBackgroundImage = New System.Windows.Forms.TextBox
        Me.txtCDTitle = New System.Windows.Forms.TextBox
        Me.lblT4 = New System.Windows.Forms.Label
        Me.btnRefreshCover = New System.Windows.Forms.Button
        Me.btnCacel = New System.Windows.Forms.Button
        Me.btnSaveToFile = New System.Windows.Forms.Button
        Me.numPicBackX = New System.Windows.Forms.NumericUpDown
        Me.numPicBackY = New System.Windows.Forms.NumericUpDown
        Me.lblT5 = New System.Windows.Forms.Label
        Me.numPicBackWidth = New System.Windows.Forms.NumericUpDown
        Me.numPicBackHeight = New System.Windows.Forms.NumericUpDown
        Me.lblT6 = New System.Windows.Forms.Label
        Me.lblT7 = New System.Windows.Forms.Label
        Me.numTitleX = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.numTitleY = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.numFoldersX = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.numFoldersY = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.picCDCover = New System.Windows.Forms.PictureBox
        Me.grpTitle = New System.Windows.Forms.GroupBox
        Me.lblTitleFont = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnTitleFont = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.grpFolders = New System.Windows.Forms.GroupBox
        Me.lblItemMovableLabel = New System.Windows.Forms.Label
        Me.lstFolders = New System.Windows.Forms.ListBox
        Me.conmnuitmFoldersList = New System.Windows.Forms.ContextMenu
        Me.conmnuitmFolderAdd = New System.Windows.Forms.MenuItem
        Me.conmnuitmFolderRemove = New System.Windows.Forms.MenuItem
        Me.conmnuitmFolderClear = New System.Windows.Forms.MenuItem
        Me.btnFolderFont = New System.Windows.Forms.Button
        Me.numFoldersS = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblFolderFont = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.PD = New System.Drawing.Printing.PrintDocument
        Me.PPD = New System.Windows.Forms.PrintPreviewDialog
        Me.grpBackgroundImage = New System.Windows.Forms.GroupBox
        Me.btnFitToCover = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.chkAutoUpdate = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSaveCoverTemp = New System.Windows.Forms.Button
        Me.btnOpenCoverTemplate = New System.Windows.Forms.Button
        Me.btnDeleteCoverTemplate = New System.Windows.Forms.Button
        Me.grpCoversTemp = New System.Windows.Forms.GroupBox
        Me.cmdCoverTemplate = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.conmnuitmFolderRename = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.btnBrowseFolders = New System.Windows.Forms.Button
        Me.conmnuitmFoldersInsertBlank = New System.Windows.Forms.MenuItem
        CType(Me.numPicBackX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPicBackY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPicBackWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPicBackHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTitleX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTitleY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFoldersX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFoldersY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTitle.SuspendLayout()
        Me.grpFolders.SuspendLayout()
        CType(Me.numFoldersS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBackgroundImage.SuspendLayout()
        Me.grpCoversTemp.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(600, 520)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(96, 40)
        Me.btnPrint.TabIndex = 7
        Me.btnPrint.Text = "Print"
        '
        'btnBrowse
        '
        Me.btnBrowse.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnBrowse.Location = New System.Drawing.Point(376, 40)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(24, 20)
        Me.btnBrowse.TabIndex = 23
        Me.btnBrowse.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btnBrowse, "Browse for a background image")
        '
        'txtBackgroundImage
        '
        Me.txtBackgroundImage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtBackgroundImage.Location = New System.Drawing.Point(8, 40)
        Me.txtBackgroundImage.Name = "txtBackgroundImage"
        Me.txtBackgroundImage.Size = New System.Drawing.Size(368, 21)
        Me.txtBackgroundImage.TabIndex = 22
        Me.txtBackgroundImage.Text = "None"
        '
        'txtCDTitle
        '
        Me.txtCDTitle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtCDTitle.Location = New System.Drawing.Point(8, 40)
        Me.txtCDTitle.Name = "txtCDTitle"
        Me.txtCDTitle.Size = New System.Drawing.Size(232, 21)
        Me.txtCDTitle.TabIndex = 1
        Me.txtCDTitle.Text = ""
        '
        'lblT4
        '
        Me.lblT4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblT4.Location = New System.Drawing.Point(8, 72)
        Me.lblT4.Name = "lblT4"
        Me.lblT4.Size = New System.Drawing.Size(24, 16)
        Me.lblT4.TabIndex = 0
        Me.lblT4.Text = "X"
        Me.lblT4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRefreshCover
        '
        Me.btnRefreshCover.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnRefreshCover.Location = New System.Drawing.Point(448, 520)
        Me.btnRefreshCover.Name = "btnRefreshCover"
        Me.btnRefreshCover.Size = New System.Drawing.Size(136, 40)
        Me.btnRefreshCover.TabIndex = 7
        Me.btnRefreshCover.Text = "Refresh Cover"
        '
        'btnCacel
        '
        Me.btnCacel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnCacel.Location = New System.Drawing.Point(824, 520)
        Me.btnCacel.Name = "btnCacel"
        Me.btnCacel.Size = New System.Drawing.Size(96, 40)
        Me.btnCacel.TabIndex = 7
        Me.btnCacel.Text = "Close"
        '
        'btnSaveToFile
        '
        Me.btnSaveToFile.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnSaveToFile.Location = New System.Drawing.Point(712, 520)
        Me.btnSaveToFile.Name = "btnSaveToFile"
        Me.btnSaveToFile.Size = New System.Drawing.Size(96, 40)
        Me.btnSaveToFile.TabIndex = 7
        Me.btnSaveToFile.Text = "Save"
        '
        'numPicBackX
        '
        Me.numPicBackX.Location = New System.Drawing.Point(32, 72)
        Me.numPicBackX.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numPicBackX.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.numPicBackX.Name = "numPicBackX"
        Me.numPicBackX.Size = New System.Drawing.Size(64, 21)
        Me.numPicBackX.TabIndex = 25
        '
        'numPicBackY
        '
        Me.numPicBackY.Location = New System.Drawing.Point(128, 72)
        Me.numPicBackY.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numPicBackY.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.numPicBackY.Name = "numPicBackY"
        Me.numPicBackY.Size = New System.Drawing.Size(64, 21)
        Me.numPicBackY.TabIndex = 25
        '
        'lblT5
        '
        Me.lblT5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblT5.Location = New System.Drawing.Point(104, 72)
        Me.lblT5.Name = "lblT5"
        Me.lblT5.Size = New System.Drawing.Size(24, 16)
        Me.lblT5.TabIndex = 0
        Me.lblT5.Text = "Y"
        Me.lblT5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'numPicBackWidth
        '
        Me.numPicBackWidth.Location = New System.Drawing.Point(264, 72)
        Me.numPicBackWidth.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numPicBackWidth.Name = "numPicBackWidth"
        Me.numPicBackWidth.Size = New System.Drawing.Size(64, 21)
        Me.numPicBackWidth.TabIndex = 25
        '
        'numPicBackHeight
        '
        Me.numPicBackHeight.Location = New System.Drawing.Point(360, 72)
        Me.numPicBackHeight.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numPicBackHeight.Name = "numPicBackHeight"
        Me.numPicBackHeight.Size = New System.Drawing.Size(64, 21)
        Me.numPicBackHeight.TabIndex = 25
        '
        'lblT6
        '
        Me.lblT6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblT6.Location = New System.Drawing.Point(240, 72)
        Me.lblT6.Name = "lblT6"
        Me.lblT6.Size = New System.Drawing.Size(24, 16)
        Me.lblT6.TabIndex = 0
        Me.lblT6.Text = "W"
        Me.lblT6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblT7
        '
        Me.lblT7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblT7.Location = New System.Drawing.Point(336, 72)
        Me.lblT7.Name = "lblT7"
        Me.lblT7.Size = New System.Drawing.Size(24, 16)
        Me.lblT7.TabIndex = 0
        Me.lblT7.Text = "H"
        Me.lblT7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'numTitleX
        '
        Me.numTitleX.Location = New System.Drawing.Point(272, 40)
        Me.numTitleX.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numTitleX.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.numTitleX.Name = "numTitleX"
        Me.numTitleX.Size = New System.Drawing.Size(64, 21)
        Me.numTitleX.TabIndex = 28
        Me.numTitleX.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label1.Location = New System.Drawing.Point(248, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 16)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "X"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'numTitleY
        '
        Me.numTitleY.Location = New System.Drawing.Point(360, 40)
        Me.numTitleY.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numTitleY.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.numTitleY.Name = "numTitleY"
        Me.numTitleY.Size = New System.Drawing.Size(64, 21)
        Me.numTitleY.TabIndex = 29
        Me.numTitleY.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label2.Location = New System.Drawing.Point(336, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 16)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Y"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'numFoldersX
        '
        Me.numFoldersX.Location = New System.Drawing.Point(200, 40)
        Me.numFoldersX.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numFoldersX.Minimum = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        Me.numFoldersX.Name = "numFoldersX"
        Me.numFoldersX.Size = New System.Drawing.Size(64, 21)
        Me.numFoldersX.TabIndex = 32
        Me.numFoldersX.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label3.Location = New System.Drawing.Point(200, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "X"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'numFoldersY
        '
        Me.numFoldersY.Location = New System.Drawing.Point(280, 40)
        Me.numFoldersY.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numFoldersY.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.numFoldersY.Name = "numFoldersY"
        Me.numFoldersY.Size = New System.Drawing.Size(64, 21)
        Me.numFoldersY.TabIndex = 33
        Me.numFoldersY.Value = New Decimal(New Integer() {46, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label4.Location = New System.Drawing.Point(280, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Y"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picCDCover
        '
        Me.picCDCover.BackColor = System.Drawing.Color.White
        Me.picCDCover.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picCDCover.Location = New System.Drawing.Point(448, 8)
        Me.picCDCover.Name = "picCDCover"
        Me.picCDCover.Size = New System.Drawing.Size(477, 477)
        Me.picCDCover.TabIndex = 24
        Me.picCDCover.TabStop = False
        '
        'grpTitle
        '
        Me.grpTitle.Controls.Add(Me.lblTitleFont)
        Me.grpTitle.Controls.Add(Me.Label6)
        Me.grpTitle.Controls.Add(Me.btnTitleFont)
        Me.grpTitle.Controls.Add(Me.Label2)
        Me.grpTitle.Controls.Add(Me.numTitleY)
        Me.grpTitle.Controls.Add(Me.Label1)
        Me.grpTitle.Controls.Add(Me.numTitleX)
        Me.grpTitle.Controls.Add(Me.txtCDTitle)
        Me.grpTitle.Controls.Add(Me.Label7)
        Me.grpTitle.Location = New System.Drawing.Point(8, 0)
        Me.grpTitle.Name = "grpTitle"
        Me.grpTitle.Size = New System.Drawing.Size(432, 104)
        Me.grpTitle.TabIndex = 34
        Me.grpTitle.TabStop = False
        '
        'lblTitleFont
        '
        Me.lblTitleFont.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitleFont.Location = New System.Drawing.Point(48, 72)
        Me.lblTitleFont.Name = "lblTitleFont"
        Me.lblTitleFont.Size = New System.Drawing.Size(344, 24)
        Me.lblTitleFont.TabIndex = 32
        Me.lblTitleFont.Text = "Label7"
        Me.lblTitleFont.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "Font:"
        '
        'btnTitleFont
        '
        Me.btnTitleFont.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnTitleFont.Location = New System.Drawing.Point(392, 72)
        Me.btnTitleFont.Name = "btnTitleFont"
        Me.btnTitleFont.Size = New System.Drawing.Size(32, 24)
        Me.btnTitleFont.TabIndex = 30
        Me.btnTitleFont.Text = "C"
        Me.ToolTip1.SetToolTip(Me.btnTitleFont, "Change the titles font settings")
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(416, 16)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "Title"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpFolders
        '
        Me.grpFolders.Controls.Add(Me.btnBrowseFolders)
        Me.grpFolders.Controls.Add(Me.lblItemMovableLabel)
        Me.grpFolders.Controls.Add(Me.lstFolders)
        Me.grpFolders.Controls.Add(Me.numFoldersX)
        Me.grpFolders.Controls.Add(Me.Label3)
        Me.grpFolders.Controls.Add(Me.numFoldersY)
        Me.grpFolders.Controls.Add(Me.Label4)
        Me.grpFolders.Controls.Add(Me.btnFolderFont)
        Me.grpFolders.Controls.Add(Me.numFoldersS)
        Me.grpFolders.Controls.Add(Me.Label5)
        Me.grpFolders.Controls.Add(Me.Label8)
        Me.grpFolders.Controls.Add(Me.lblFolderFont)
        Me.grpFolders.Controls.Add(Me.Label9)
        Me.grpFolders.Location = New System.Drawing.Point(8, 96)
        Me.grpFolders.Name = "grpFolders"
        Me.grpFolders.Size = New System.Drawing.Size(432, 304)
        Me.grpFolders.TabIndex = 35
        Me.grpFolders.TabStop = False
        '
        'lblItemMovableLabel
        '
        Me.lblItemMovableLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblItemMovableLabel.Location = New System.Drawing.Point(16, 128)
        Me.lblItemMovableLabel.Name = "lblItemMovableLabel"
        Me.lblItemMovableLabel.Size = New System.Drawing.Size(256, 16)
        Me.lblItemMovableLabel.TabIndex = 35
        Me.lblItemMovableLabel.Text = "Label12"
        Me.lblItemMovableLabel.Visible = False
        '
        'lstFolders
        '
        Me.lstFolders.ContextMenu = Me.conmnuitmFoldersList
        Me.lstFolders.ItemHeight = 15
        Me.lstFolders.Location = New System.Drawing.Point(8, 120)
        Me.lstFolders.Name = "lstFolders"
        Me.lstFolders.Size = New System.Drawing.Size(408, 169)
        Me.lstFolders.TabIndex = 34
        '
        'conmnuitmFoldersList
        '
        Me.conmnuitmFoldersList.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.conmnuitmFolderAdd, Me.conmnuitmFolderRemove, Me.conmnuitmFolderRename, Me.conmnuitmFoldersInsertBlank, Me.MenuItem2, Me.conmnuitmFolderClear})
        '
        'conmnuitmFolderAdd
        '
        Me.conmnuitmFolderAdd.Index = 0
        Me.conmnuitmFolderAdd.Text = "Add"
        '
        'conmnuitmFolderRemove
        '
        Me.conmnuitmFolderRemove.Index = 1
        Me.conmnuitmFolderRemove.Text = "Remove"
        '
        'conmnuitmFolderClear
        '
        Me.conmnuitmFolderClear.Index = 5
        Me.conmnuitmFolderClear.Text = "Clear All"
        '
        'btnFolderFont
        '
        Me.btnFolderFont.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnFolderFont.Location = New System.Drawing.Point(392, 88)
        Me.btnFolderFont.Name = "btnFolderFont"
        Me.btnFolderFont.Size = New System.Drawing.Size(32, 23)
        Me.btnFolderFont.TabIndex = 30
        Me.btnFolderFont.Text = "C"
        '
        'numFoldersS
        '
        Me.numFoldersS.Location = New System.Drawing.Point(360, 40)
        Me.numFoldersS.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numFoldersS.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.numFoldersS.Name = "numFoldersS"
        Me.numFoldersS.Size = New System.Drawing.Size(64, 21)
        Me.numFoldersS.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.numFoldersS, "Space between folders lines")
        Me.numFoldersS.Value = New Decimal(New Integer() {26, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label5.Location = New System.Drawing.Point(360, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "S"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 88)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 16)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Font:"
        '
        'lblFolderFont
        '
        Me.lblFolderFont.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFolderFont.Location = New System.Drawing.Point(48, 88)
        Me.lblFolderFont.Name = "lblFolderFont"
        Me.lblFolderFont.Size = New System.Drawing.Size(344, 24)
        Me.lblFolderFont.TabIndex = 32
        Me.lblFolderFont.Text = "Label7"
        Me.lblFolderFont.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(416, 16)
        Me.Label9.TabIndex = 31
        Me.Label9.Text = "Folders"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PPD
        '
        Me.PPD.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PPD.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PPD.ClientSize = New System.Drawing.Size(400, 300)
        Me.PPD.Enabled = True
        Me.PPD.Icon = CType(resources.GetObject("PPD.Icon"), System.Drawing.Icon)
        Me.PPD.Location = New System.Drawing.Point(138, 27)
        Me.PPD.MinimumSize = New System.Drawing.Size(375, 250)
        Me.PPD.Name = "PPD"
        Me.PPD.TransparencyKey = System.Drawing.Color.Empty
        Me.PPD.Visible = False
        '
        'grpBackgroundImage
        '
        Me.grpBackgroundImage.Controls.Add(Me.numPicBackWidth)
        Me.grpBackgroundImage.Controls.Add(Me.numPicBackHeight)
        Me.grpBackgroundImage.Controls.Add(Me.lblT6)
        Me.grpBackgroundImage.Controls.Add(Me.lblT7)
        Me.grpBackgroundImage.Controls.Add(Me.btnBrowse)
        Me.grpBackgroundImage.Controls.Add(Me.txtBackgroundImage)
        Me.grpBackgroundImage.Controls.Add(Me.lblT4)
        Me.grpBackgroundImage.Controls.Add(Me.numPicBackX)
        Me.grpBackgroundImage.Controls.Add(Me.numPicBackY)
        Me.grpBackgroundImage.Controls.Add(Me.lblT5)
        Me.grpBackgroundImage.Controls.Add(Me.btnFitToCover)
        Me.grpBackgroundImage.Controls.Add(Me.Label10)
        Me.grpBackgroundImage.Location = New System.Drawing.Point(8, 392)
        Me.grpBackgroundImage.Name = "grpBackgroundImage"
        Me.grpBackgroundImage.Size = New System.Drawing.Size(432, 104)
        Me.grpBackgroundImage.TabIndex = 36
        Me.grpBackgroundImage.TabStop = False
        '
        'btnFitToCover
        '
        Me.btnFitToCover.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnFitToCover.Location = New System.Drawing.Point(400, 40)
        Me.btnFitToCover.Name = "btnFitToCover"
        Me.btnFitToCover.Size = New System.Drawing.Size(24, 20)
        Me.btnFitToCover.TabIndex = 23
        Me.btnFitToCover.Text = "S"
        Me.ToolTip1.SetToolTip(Me.btnFitToCover, "Strech background image size to cover size")
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(416, 16)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "Background Image"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkAutoUpdate
        '
        Me.chkAutoUpdate.Checked = True
        Me.chkAutoUpdate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoUpdate.Location = New System.Drawing.Point(448, 488)
        Me.chkAutoUpdate.Name = "chkAutoUpdate"
        Me.chkAutoUpdate.Size = New System.Drawing.Size(176, 24)
        Me.chkAutoUpdate.TabIndex = 37
        Me.chkAutoUpdate.Text = "Update automaticly"
        Me.chkAutoUpdate.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnSaveCoverTemp
        '
        Me.btnSaveCoverTemp.Location = New System.Drawing.Point(88, 40)
        Me.btnSaveCoverTemp.Name = "btnSaveCoverTemp"
        Me.btnSaveCoverTemp.Size = New System.Drawing.Size(64, 23)
        Me.btnSaveCoverTemp.TabIndex = 30
        Me.btnSaveCoverTemp.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.btnSaveCoverTemp, "Save current cover template")
        '
        'btnOpenCoverTemplate
        '
        Me.btnOpenCoverTemplate.Location = New System.Drawing.Point(8, 40)
        Me.btnOpenCoverTemplate.Name = "btnOpenCoverTemplate"
        Me.btnOpenCoverTemplate.Size = New System.Drawing.Size(64, 23)
        Me.btnOpenCoverTemplate.TabIndex = 30
        Me.btnOpenCoverTemplate.Text = "Open"
        Me.ToolTip1.SetToolTip(Me.btnOpenCoverTemplate, "Save current cover template")
        '
        'btnDeleteCoverTemplate
        '
        Me.btnDeleteCoverTemplate.Location = New System.Drawing.Point(168, 40)
        Me.btnDeleteCoverTemplate.Name = "btnDeleteCoverTemplate"
        Me.btnDeleteCoverTemplate.Size = New System.Drawing.Size(64, 23)
        Me.btnDeleteCoverTemplate.TabIndex = 30
        Me.btnDeleteCoverTemplate.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.btnDeleteCoverTemplate, "Save current cover template")
        '
        'grpCoversTemp
        '
        Me.grpCoversTemp.Controls.Add(Me.cmdCoverTemplate)
        Me.grpCoversTemp.Controls.Add(Me.Label11)
        Me.grpCoversTemp.Controls.Add(Me.btnSaveCoverTemp)
        Me.grpCoversTemp.Controls.Add(Me.btnOpenCoverTemplate)
        Me.grpCoversTemp.Controls.Add(Me.btnDeleteCoverTemplate)
        Me.grpCoversTemp.Location = New System.Drawing.Point(8, 488)
        Me.grpCoversTemp.Name = "grpCoversTemp"
        Me.grpCoversTemp.Size = New System.Drawing.Size(432, 72)
        Me.grpCoversTemp.TabIndex = 38
        Me.grpCoversTemp.TabStop = False
        '
        'cmdCoverTemplate
        '
        Me.cmdCoverTemplate.Location = New System.Drawing.Point(248, 40)
        Me.cmdCoverTemplate.Name = "cmdCoverTemplate"
        Me.cmdCoverTemplate.Size = New System.Drawing.Size(176, 23)
        Me.cmdCoverTemplate.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(416, 16)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "Covers Templates"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'conmnuitmFolderRename
        '
        Me.conmnuitmFolderRename.Index = 2
        Me.conmnuitmFolderRename.Text = "Rename"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 4
        Me.MenuItem2.Text = "-"
        '
        'btnBrowseFolders
        '
        Me.btnBrowseFolders.Location = New System.Drawing.Point(8, 40)
        Me.btnBrowseFolders.Name = "btnBrowseFolders"
        Me.btnBrowseFolders.Size = New System.Drawing.Size(184, 40)
        Me.btnBrowseFolders.TabIndex = 36
        Me.btnBrowseFolders.Text = "Reselect Folders"
        '
        'conmnuitmFoldersInsertBlank
        '
        Me.conmnuitmFoldersInsertBlank.Index = 3
        Me.conmnuitmFoldersInsertBlank.Text = "Insert Blank"
        '
        'frmPrintCover
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(938, 570)
        Me.Controls.Add(Me.chkAutoUpdate)
        Me.Controls.Add(Me.grpTitle)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnRefreshCover)
        Me.Controls.Add(Me.btnCacel)
        Me.Controls.Add(Me.btnSaveToFile)
        Me.Controls.Add(Me.picCDCover)
        Me.Controls.Add(Me.grpFolders)
        Me.Controls.Add(Me.grpBackgroundImage)
        Me.Controls.Add(Me.grpCoversTemp)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmPrintCover"
        Me.Text = "CDDB - CD Cover Printshop"
        CType(Me.numPicBackX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPicBackY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPicBackWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPicBackHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTitleX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTitleY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFoldersX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFoldersY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTitle.ResumeLayout(False)
        Me.grpFolders.ResumeLayout(False)
        CType(Me.numFoldersS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBackgroundImage.ResumeLayout(False)
        Me.grpCoversTemp.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
