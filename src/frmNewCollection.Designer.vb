<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmNewCollection
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents grpCollectionInfo As System.Windows.Forms.GroupBox
    Friend WithEvents lblT1 As System.Windows.Forms.Label
    Friend WithEvents txtCollectionName As System.Windows.Forms.TextBox
    Friend WithEvents lblT2 As System.Windows.Forms.Label
    Friend WithEvents lblT3 As System.Windows.Forms.Label
    Friend WithEvents btnCreateCollection As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lstIcons As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents picIconPreview As System.Windows.Forms.PictureBox
    Friend WithEvents lblIconNumber As System.Windows.Forms.Label
    Friend WithEvents lblCDnumber As System.Windows.Forms.Label
    Friend WithEvents numCDIndex As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpHelp As System.Windows.Forms.GroupBox
    Friend WithEvents lblHelp As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmNewCollection))
        Me.grpCollectionInfo = New System.Windows.Forms.GroupBox
        Me.numCDIndex = New System.Windows.Forms.NumericUpDown
        Me.picIconPreview = New System.Windows.Forms.PictureBox
        Me.lstIcons = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.txtCollectionName = New System.Windows.Forms.TextBox
        Me.lblT1 = New System.Windows.Forms.Label
        Me.lblT2 = New System.Windows.Forms.Label
        Me.lblIconNumber = New System.Windows.Forms.Label
        Me.lblT3 = New System.Windows.Forms.Label
        Me.lblCDnumber = New System.Windows.Forms.Label
        Me.btnCreateCollection = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpHelp = New System.Windows.Forms.GroupBox
        Me.lblHelp = New System.Windows.Forms.Label
        Me.grpCollectionInfo.SuspendLayout()
        CType(Me.numCDIndex, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpHelp.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpCollectionInfo
        '
        Me.grpCollectionInfo.Controls.Add(Me.numCDIndex)
        Me.grpCollectionInfo.Controls.Add(Me.picIconPreview)
        Me.grpCollectionInfo.Controls.Add(Me.lstIcons)
        Me.grpCollectionInfo.Controls.Add(Me.txtCollectionName)
        Me.grpCollectionInfo.Controls.Add(Me.lblT1)
        Me.grpCollectionInfo.Controls.Add(Me.lblT2)
        Me.grpCollectionInfo.Controls.Add(Me.lblIconNumber)
        Me.grpCollectionInfo.Controls.Add(Me.lblT3)
        Me.grpCollectionInfo.Controls.Add(Me.lblCDnumber)
        Me.grpCollectionInfo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.grpCollectionInfo.Location = New System.Drawing.Point(8, 8)
        Me.grpCollectionInfo.Name = "grpCollectionInfo"
        Me.grpCollectionInfo.Size = New System.Drawing.Size(272, 232)
        Me.grpCollectionInfo.TabIndex = 0
        Me.grpCollectionInfo.TabStop = False
        Me.grpCollectionInfo.Text = "Item Info"
        '
        'numCDIndex
        '
        Me.numCDIndex.Location = New System.Drawing.Point(184, 72)
        Me.numCDIndex.Maximum = New Decimal(New Integer() {32000, 0, 0, 0})
        Me.numCDIndex.Name = "numCDIndex"
        Me.numCDIndex.Size = New System.Drawing.Size(64, 22)
        Me.numCDIndex.TabIndex = 5
        Me.numCDIndex.Tag = ""
        '
        'picIconPreview
        '
        Me.picIconPreview.BackColor = System.Drawing.SystemColors.Control
        Me.picIconPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picIconPreview.Location = New System.Drawing.Point(184, 104)
        Me.picIconPreview.Name = "picIconPreview"
        Me.picIconPreview.Size = New System.Drawing.Size(64, 64)
        Me.picIconPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picIconPreview.TabIndex = 4
        Me.picIconPreview.TabStop = False
        '
        'lstIcons
        '
        Me.lstIcons.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lstIcons.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstIcons.Location = New System.Drawing.Point(16, 72)
        Me.lstIcons.MultiSelect = False
        Me.lstIcons.Name = "lstIcons"
        Me.lstIcons.Size = New System.Drawing.Size(152, 144)
        Me.lstIcons.TabIndex = 2
        Me.lstIcons.View = System.Windows.Forms.View.List
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 16
        '
        'txtCollectionName
        '
        Me.txtCollectionName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtCollectionName.Location = New System.Drawing.Point(72, 24)
        Me.txtCollectionName.Name = "txtCollectionName"
        Me.txtCollectionName.Size = New System.Drawing.Size(184, 21)
        Me.txtCollectionName.TabIndex = 1
        Me.txtCollectionName.Text = "TextBox1"
        '
        'lblT1
        '
        Me.lblT1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblT1.Location = New System.Drawing.Point(8, 24)
        Me.lblT1.Name = "lblT1"
        Me.lblT1.Size = New System.Drawing.Size(40, 16)
        Me.lblT1.TabIndex = 0
        Me.lblT1.Text = "Name"
        '
        'lblT2
        '
        Me.lblT2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblT2.Location = New System.Drawing.Point(16, 56)
        Me.lblT2.Name = "lblT2"
        Me.lblT2.Size = New System.Drawing.Size(152, 16)
        Me.lblT2.TabIndex = 0
        Me.lblT2.Text = "Icon"
        Me.lblT2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIconNumber
        '
        Me.lblIconNumber.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblIconNumber.Location = New System.Drawing.Point(176, 192)
        Me.lblIconNumber.Name = "lblIconNumber"
        Me.lblIconNumber.Size = New System.Drawing.Size(80, 24)
        Me.lblIconNumber.TabIndex = 3
        Me.lblIconNumber.Text = "0"
        Me.lblIconNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblT3
        '
        Me.lblT3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblT3.Location = New System.Drawing.Point(176, 168)
        Me.lblT3.Name = "lblT3"
        Me.lblT3.Size = New System.Drawing.Size(88, 24)
        Me.lblT3.TabIndex = 3
        Me.lblT3.Text = "Selected Icon:"
        Me.lblT3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCDnumber
        '
        Me.lblCDnumber.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblCDnumber.Location = New System.Drawing.Point(184, 56)
        Me.lblCDnumber.Name = "lblCDnumber"
        Me.lblCDnumber.Size = New System.Drawing.Size(64, 16)
        Me.lblCDnumber.TabIndex = 0
        Me.lblCDnumber.Text = "CD Index"
        Me.lblCDnumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCreateCollection
        '
        Me.btnCreateCollection.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnCreateCollection.Location = New System.Drawing.Point(296, 16)
        Me.btnCreateCollection.Name = "btnCreateCollection"
        Me.btnCreateCollection.Size = New System.Drawing.Size(96, 40)
        Me.btnCreateCollection.TabIndex = 1
        Me.btnCreateCollection.Text = "Apply"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(296, 72)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 40)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'grpHelp
        '
        Me.grpHelp.Controls.Add(Me.lblHelp)
        Me.grpHelp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.grpHelp.Location = New System.Drawing.Point(296, 120)
        Me.grpHelp.Name = "grpHelp"
        Me.grpHelp.Size = New System.Drawing.Size(96, 120)
        Me.grpHelp.TabIndex = 4
        Me.grpHelp.TabStop = False
        Me.grpHelp.Text = "Help"
        '
        'lblHelp
        '
        Me.lblHelp.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblHelp.Location = New System.Drawing.Point(8, 16)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(80, 96)
        Me.lblHelp.TabIndex = 0
        '
        'frmNewCollection
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(402, 248)
        Me.Controls.Add(Me.grpHelp)
        Me.Controls.Add(Me.btnCreateCollection)
        Me.Controls.Add(Me.grpCollectionInfo)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmNewCollection"
        Me.Text = "Rename Item"
        Me.grpCollectionInfo.ResumeLayout(False)
        CType(Me.numCDIndex, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpHelp.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
