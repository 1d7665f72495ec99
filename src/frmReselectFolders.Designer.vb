Partial Class frmReselectFolders
#Region "Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents treeFolders As System.Windows.Forms.TreeView
    Friend WithEvents lblCDTitle As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblT1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.treeFolders = New System.Windows.Forms.TreeView
        Me.lblCDTitle = New System.Windows.Forms.Label
        Me.btnApply = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblT1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'treeFolders
        '
        Me.treeFolders.CheckBoxes = True
        Me.treeFolders.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.treeFolders.ImageIndex = -1
        Me.treeFolders.Location = New System.Drawing.Point(8, 24)
        Me.treeFolders.Name = "treeFolders"
        Me.treeFolders.SelectedImageIndex = -1
        Me.treeFolders.Size = New System.Drawing.Size(280, 256)
        Me.treeFolders.TabIndex = 0
        '
        'lblCDTitle
        '
        Me.lblCDTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblCDTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblCDTitle.Name = "lblCDTitle"
        Me.lblCDTitle.Size = New System.Drawing.Size(280, 16)
        Me.lblCDTitle.TabIndex = 1
        Me.lblCDTitle.Text = "CD Title"
        Me.lblCDTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnApply
        '
        Me.btnApply.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnApply.Location = New System.Drawing.Point(8, 304)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(128, 40)
        Me.btnApply.TabIndex = 2
        Me.btnApply.Text = "Aplly"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(160, 304)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(128, 40)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'lblT1
        '
        Me.lblT1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblT1.Location = New System.Drawing.Point(8, 280)
        Me.lblT1.Name = "lblT1"
        Me.lblT1.Size = New System.Drawing.Size(280, 16)
        Me.lblT1.TabIndex = 3
        Me.lblT1.Text = "Select folders for CD cover"
        Me.lblT1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmReselectFolders
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(298, 357)
        Me.Controls.Add(Me.lblT1)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.lblCDTitle)
        Me.Controls.Add(Me.treeFolders)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReselectFolders"
        Me.ShowInTaskbar = False
        Me.Text = "CDDB - Reselect Folders"
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
