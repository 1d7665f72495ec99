<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents picAbout As System.Windows.Forms.PictureBox
    Friend WithEvents lblT1 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lnkHomepage As System.Windows.Forms.LinkLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAbout))
        Me.picAbout = New System.Windows.Forms.PictureBox
        Me.lblT1 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lnkHomepage = New System.Windows.Forms.LinkLabel
        Me.SuspendLayout()
        '
        'picAbout
        '
        Me.picAbout.BackgroundImage = CType(resources.GetObject("picAbout.BackgroundImage"), System.Drawing.Image)
        Me.picAbout.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picAbout.Image = CType(resources.GetObject("picAbout.Image"), System.Drawing.Image)
        Me.picAbout.Location = New System.Drawing.Point(16, 8)
        Me.picAbout.Name = "picAbout"
        Me.picAbout.Size = New System.Drawing.Size(136, 80)
        Me.picAbout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picAbout.TabIndex = 0
        Me.picAbout.TabStop = False
        '
        'lblT1
        '
        Me.lblT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblT1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblT1.Location = New System.Drawing.Point(16, 96)
        Me.lblT1.Name = "lblT1"
        Me.lblT1.Size = New System.Drawing.Size(136, 40)
        Me.lblT1.TabIndex = 1
        Me.lblT1.Text = "by Dana from JALRENIA"
        Me.lblT1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(16, 136)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "V0.5 (Nov' 2006)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lnkHomepage
        '
        Me.lnkHomepage.Location = New System.Drawing.Point(0, 160)
        Me.lnkHomepage.Name = "lnkHomepage"
        Me.lnkHomepage.Size = New System.Drawing.Size(160, 23)
        Me.lnkHomepage.TabIndex = 3
        Me.lnkHomepage.TabStop = True
        Me.lnkHomepage.Text = "JALRENIA Official Homapge"
        Me.lnkHomepage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmAbout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(166, 183)
        Me.Controls.Add(Me.lnkHomepage)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblT1)
        Me.Controls.Add(Me.picAbout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CDDB - About"
        Me.ResumeLayout(False)

    End Sub

End Class
