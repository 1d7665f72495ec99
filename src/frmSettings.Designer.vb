<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
    Friend WithEvents lblIconNumber As System.Windows.Forms.Label
    Friend WithEvents grpSelected As System.Windows.Forms.GroupBox
    Friend WithEvents picIconPreview As System.Windows.Forms.PictureBox
    Friend WithEvents lstIcons As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblT2 As System.Windows.Forms.Label
    Friend WithEvents lblT1 As System.Windows.Forms.Label
    Friend WithEvents txtAutoLoadDBPath As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents btnAplly As System.Windows.Forms.Button
    Friend WithEvents btnAddIcon As System.Windows.Forms.Button
    Friend WithEvents ToolTipMain As System.Windows.Forms.ToolTip
    Friend WithEvents chkTreeviewEdit As System.Windows.Forms.CheckBox
    Friend WithEvents grpHelp As System.Windows.Forms.GroupBox
    Friend WithEvents lblHelp As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSettings))
        Me.lblIconNumber = New System.Windows.Forms.Label
        Me.grpSelected = New System.Windows.Forms.GroupBox
        Me.picIconPreview = New System.Windows.Forms.PictureBox
        Me.lstIcons = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.lblT2 = New System.Windows.Forms.Label
        Me.lblT1 = New System.Windows.Forms.Label
        Me.txtAutoLoadDBPath = New System.Windows.Forms.TextBox
        Me.btnAplly = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.btnAddIcon = New System.Windows.Forms.Button
        Me.ToolTipMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkTreeviewEdit = New System.Windows.Forms.CheckBox
        Me.grpHelp = New System.Windows.Forms.GroupBox
        Me.lblHelp = New System.Windows.Forms.Label
        Me.grpSelected.SuspendLayout()
        Me.grpHelp.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblIconNumber
        '
        Me.lblIconNumber.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIconNumber.Location = New System.Drawing.Point(168, 112)
        Me.lblIconNumber.Name = "lblIconNumber"
        Me.lblIconNumber.Size = New System.Drawing.Size(88, 16)
        Me.lblIconNumber.TabIndex = 13
        Me.lblIconNumber.Text = "0"
        Me.lblIconNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpSelected
        '
        Me.grpSelected.Controls.Add(Me.picIconPreview)
        Me.grpSelected.Controls.Add(Me.lstIcons)
        Me.grpSelected.Controls.Add(Me.lblT2)
        Me.grpSelected.Controls.Add(Me.lblIconNumber)
        Me.grpSelected.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.grpSelected.Location = New System.Drawing.Point(8, 8)
        Me.grpSelected.Name = "grpSelected"
        Me.grpSelected.Size = New System.Drawing.Size(264, 200)
        Me.grpSelected.TabIndex = 16
        Me.grpSelected.TabStop = False
        Me.grpSelected.Text = "Icons Settings"
        '
        'picIconPreview
        '
        Me.picIconPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picIconPreview.Location = New System.Drawing.Point(176, 24)
        Me.picIconPreview.Name = "picIconPreview"
        Me.picIconPreview.Size = New System.Drawing.Size(64, 64)
        Me.picIconPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picIconPreview.TabIndex = 19
        Me.picIconPreview.TabStop = False
        '
        'lstIcons
        '
        Me.lstIcons.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3})
        Me.lstIcons.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstIcons.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstIcons.Location = New System.Drawing.Point(16, 24)
        Me.lstIcons.MultiSelect = False
        Me.lstIcons.Name = "lstIcons"
        Me.lstIcons.Size = New System.Drawing.Size(144, 160)
        Me.lstIcons.TabIndex = 17
        Me.lstIcons.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Width = 16
        '
        'lblT2
        '
        Me.lblT2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblT2.Location = New System.Drawing.Point(168, 96)
        Me.lblT2.Name = "lblT2"
        Me.lblT2.Size = New System.Drawing.Size(88, 16)
        Me.lblT2.TabIndex = 18
        Me.lblT2.Text = "Selected Icon:"
        Me.lblT2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblT1
        '
        Me.lblT1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblT1.Location = New System.Drawing.Point(8, 248)
        Me.lblT1.Name = "lblT1"
        Me.lblT1.Size = New System.Drawing.Size(112, 16)
        Me.lblT1.TabIndex = 17
        Me.lblT1.Text = "Auto load database:"
        '
        'txtAutoLoadDBPath
        '
        Me.txtAutoLoadDBPath.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtAutoLoadDBPath.Location = New System.Drawing.Point(8, 264)
        Me.txtAutoLoadDBPath.Name = "txtAutoLoadDBPath"
        Me.txtAutoLoadDBPath.Size = New System.Drawing.Size(240, 21)
        Me.txtAutoLoadDBPath.TabIndex = 18
        Me.txtAutoLoadDBPath.Text = "None"
        '
        'btnAplly
        '
        Me.btnAplly.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnAplly.Location = New System.Drawing.Point(288, 16)
        Me.btnAplly.Name = "btnAplly"
        Me.btnAplly.Size = New System.Drawing.Size(96, 40)
        Me.btnAplly.TabIndex = 20
        Me.btnAplly.Text = "Apply"
        Me.ToolTipMain.SetToolTip(Me.btnAplly, "Apply and save settings")
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(288, 128)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 40)
        Me.btnCancel.TabIndex = 19
        Me.btnCancel.Text = "Cancel"
        '
        'btnBrowse
        '
        Me.btnBrowse.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnBrowse.Location = New System.Drawing.Point(248, 264)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(24, 20)
        Me.btnBrowse.TabIndex = 21
        Me.btnBrowse.Text = "+"
        '
        'btnAddIcon
        '
        Me.btnAddIcon.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnAddIcon.Location = New System.Drawing.Point(288, 72)
        Me.btnAddIcon.Name = "btnAddIcon"
        Me.btnAddIcon.Size = New System.Drawing.Size(96, 40)
        Me.btnAddIcon.TabIndex = 19
        Me.btnAddIcon.Text = "Add Icon/s"
        Me.ToolTipMain.SetToolTip(Me.btnAddIcon, "Adding icons might change current database icons")
        '
        'chkTreeviewEdit
        '
        Me.chkTreeviewEdit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.chkTreeviewEdit.Location = New System.Drawing.Point(8, 216)
        Me.chkTreeviewEdit.Name = "chkTreeviewEdit"
        Me.chkTreeviewEdit.Size = New System.Drawing.Size(152, 24)
        Me.chkTreeviewEdit.TabIndex = 22
        Me.chkTreeviewEdit.Text = "Tree view lable edit"
        '
        'grpHelp
        '
        Me.grpHelp.Controls.Add(Me.lblHelp)
        Me.grpHelp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.grpHelp.Location = New System.Drawing.Point(288, 176)
        Me.grpHelp.Name = "grpHelp"
        Me.grpHelp.Size = New System.Drawing.Size(96, 120)
        Me.grpHelp.TabIndex = 23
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
        'frmSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(392, 304)
        Me.Controls.Add(Me.grpHelp)
        Me.Controls.Add(Me.chkTreeviewEdit)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.btnAplly)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtAutoLoadDBPath)
        Me.Controls.Add(Me.lblT1)
        Me.Controls.Add(Me.grpSelected)
        Me.Controls.Add(Me.btnAddIcon)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmSettings"
        Me.Text = "CDDB - Settings"
        Me.grpSelected.ResumeLayout(False)
        Me.grpHelp.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
