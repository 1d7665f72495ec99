Partial Public Class frmSearch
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
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpSearchOptions As System.Windows.Forms.GroupBox
    Friend WithEvents chkCaseSensetive As System.Windows.Forms.CheckBox
    Friend WithEvents txtSearchValue As System.Windows.Forms.TextBox
    Friend WithEvents lblT1 As System.Windows.Forms.Label
    Friend WithEvents lblT2 As System.Windows.Forms.Label
    Friend WithEvents rbtnSearchAllNodes As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnSearchSelectedNode As System.Windows.Forms.RadioButton
    Friend WithEvents grpHelp As System.Windows.Forms.GroupBox
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSearch))
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpSearchOptions = New System.Windows.Forms.GroupBox
        Me.rbtnSearchAllNodes = New System.Windows.Forms.RadioButton
        Me.lblT1 = New System.Windows.Forms.Label
        Me.txtSearchValue = New System.Windows.Forms.TextBox
        Me.chkCaseSensetive = New System.Windows.Forms.CheckBox
        Me.lblT2 = New System.Windows.Forms.Label
        Me.rbtnSearchSelectedNode = New System.Windows.Forms.RadioButton
        Me.grpHelp = New System.Windows.Forms.GroupBox
        Me.lblHelp = New System.Windows.Forms.Label
        Me.grpSearchOptions.SuspendLayout()
        Me.grpHelp.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSearch
        '
        Me.btnSearch.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnSearch.Location = New System.Drawing.Point(328, 8)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(96, 40)
        Me.btnSearch.TabIndex = 0
        Me.btnSearch.Text = "Search"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(328, 64)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(96, 40)
        Me.btnCancel.TabIndex = 0
        Me.btnCancel.Text = "Cancel"
        '
        'grpSearchOptions
        '
        Me.grpSearchOptions.Controls.Add(Me.rbtnSearchAllNodes)
        Me.grpSearchOptions.Controls.Add(Me.lblT1)
        Me.grpSearchOptions.Controls.Add(Me.txtSearchValue)
        Me.grpSearchOptions.Controls.Add(Me.chkCaseSensetive)
        Me.grpSearchOptions.Controls.Add(Me.lblT2)
        Me.grpSearchOptions.Controls.Add(Me.rbtnSearchSelectedNode)
        Me.grpSearchOptions.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.grpSearchOptions.Location = New System.Drawing.Point(8, 8)
        Me.grpSearchOptions.Name = "grpSearchOptions"
        Me.grpSearchOptions.Size = New System.Drawing.Size(304, 208)
        Me.grpSearchOptions.TabIndex = 1
        Me.grpSearchOptions.TabStop = False
        Me.grpSearchOptions.Text = "Search Options"
        '
        'rbtnSearchAllNodes
        '
        Me.rbtnSearchAllNodes.Checked = True
        Me.rbtnSearchAllNodes.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.rbtnSearchAllNodes.Location = New System.Drawing.Point(16, 128)
        Me.rbtnSearchAllNodes.Name = "rbtnSearchAllNodes"
        Me.rbtnSearchAllNodes.Size = New System.Drawing.Size(48, 16)
        Me.rbtnSearchAllNodes.TabIndex = 4
        Me.rbtnSearchAllNodes.TabStop = True
        Me.rbtnSearchAllNodes.Text = "All"
        '
        'lblT1
        '
        Me.lblT1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblT1.Location = New System.Drawing.Point(16, 24)
        Me.lblT1.Name = "lblT1"
        Me.lblT1.Size = New System.Drawing.Size(272, 16)
        Me.lblT1.TabIndex = 2
        Me.lblT1.Text = "Text"
        Me.lblT1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSearchValue
        '
        Me.txtSearchValue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.txtSearchValue.Location = New System.Drawing.Point(16, 40)
        Me.txtSearchValue.Name = "txtSearchValue"
        Me.txtSearchValue.Size = New System.Drawing.Size(272, 21)
        Me.txtSearchValue.TabIndex = 1
        Me.txtSearchValue.Text = "Text"
        '
        'chkCaseSensetive
        '
        Me.chkCaseSensetive.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.chkCaseSensetive.Location = New System.Drawing.Point(16, 72)
        Me.chkCaseSensetive.Name = "chkCaseSensetive"
        Me.chkCaseSensetive.Size = New System.Drawing.Size(120, 16)
        Me.chkCaseSensetive.TabIndex = 0
        Me.chkCaseSensetive.Text = "Case Sensetive"
        '
        'lblT2
        '
        Me.lblT2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblT2.Location = New System.Drawing.Point(16, 104)
        Me.lblT2.Name = "lblT2"
        Me.lblT2.Size = New System.Drawing.Size(112, 16)
        Me.lblT2.TabIndex = 2
        Me.lblT2.Text = "Search node:"
        Me.lblT2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rbtnSearchSelectedNode
        '
        Me.rbtnSearchSelectedNode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.rbtnSearchSelectedNode.Location = New System.Drawing.Point(16, 152)
        Me.rbtnSearchSelectedNode.Name = "rbtnSearchSelectedNode"
        Me.rbtnSearchSelectedNode.Size = New System.Drawing.Size(80, 16)
        Me.rbtnSearchSelectedNode.TabIndex = 4
        Me.rbtnSearchSelectedNode.Text = "Selected"
        '
        'grpHelp
        '
        Me.grpHelp.Controls.Add(Me.lblHelp)
        Me.grpHelp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.grpHelp.Location = New System.Drawing.Point(328, 112)
        Me.grpHelp.Name = "grpHelp"
        Me.grpHelp.Size = New System.Drawing.Size(96, 104)
        Me.grpHelp.TabIndex = 5
        Me.grpHelp.TabStop = False
        Me.grpHelp.Text = "Help"
        '
        'lblHelp
        '
        Me.lblHelp.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblHelp.Location = New System.Drawing.Point(8, 16)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(80, 80)
        Me.lblHelp.TabIndex = 0
        '
        'frmSearch
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(434, 226)
        Me.Controls.Add(Me.grpHelp)
        Me.Controls.Add(Me.grpSearchOptions)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmSearch"
        Me.Text = "CDDB - Search"
        Me.grpSearchOptions.ResumeLayout(False)
        Me.grpHelp.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
