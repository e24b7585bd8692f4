<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChoiceForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private components As System.ComponentModel.IContainer
    Friend WithEvents CmdExit As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DisplayLabel As System.Windows.Forms.Label
    Friend WithEvents LogoBox As System.Windows.Forms.PictureBox
    Friend WithEvents Option2Link As System.Windows.Forms.LinkLabel
    Friend WithEvents Option1Link As System.Windows.Forms.LinkLabel
    Friend WithEvents Option3Link As System.Windows.Forms.LinkLabel

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChoiceForm))
        Me.CmdExit = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DisplayLabel = New System.Windows.Forms.Label()
        Me.LogoBox = New System.Windows.Forms.PictureBox()
        Me.Option2Link = New System.Windows.Forms.LinkLabel()
        Me.Option1Link = New System.Windows.Forms.LinkLabel()
        Me.Option3Link = New System.Windows.Forms.LinkLabel()
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.Transparent
        Me.CmdExit.BackgroundImage = Global.___zalroto.My.Resources.Resources.closecmdnormal
        Me.CmdExit.Location = New System.Drawing.Point(132, 19)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(5, 7)
        Me.CmdExit.TabIndex = 96
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 24.0!, CType((System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Bold), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.GhostWhite
        Me.Label2.Location = New System.Drawing.Point(7, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 40)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Warning!"
        '
        'DisplayLabel
        '
        Me.DisplayLabel.BackColor = System.Drawing.Color.Transparent
        Me.DisplayLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisplayLabel.ForeColor = System.Drawing.Color.Silver
        Me.DisplayLabel.Location = New System.Drawing.Point(81, 83)
        Me.DisplayLabel.Name = "DisplayLabel"
        Me.DisplayLabel.Size = New System.Drawing.Size(213, 43)
        Me.DisplayLabel.TabIndex = 99
        Me.DisplayLabel.Text = "Label4"
        '
        'LogoBox
        '
        Me.LogoBox.Image = Global.___zalroto.My.Resources.Resources.warning_32
        Me.LogoBox.Location = New System.Drawing.Point(8, 83)
        Me.LogoBox.Name = "LogoBox"
        Me.LogoBox.Size = New System.Drawing.Size(63, 56)
        Me.LogoBox.TabIndex = 100
        Me.LogoBox.TabStop = False
        '
        'Option2Link
        '
        Me.Option2Link.ActiveLinkColor = System.Drawing.Color.DodgerBlue
        Me.Option2Link.BackColor = System.Drawing.Color.Transparent
        Me.Option2Link.Font = New System.Drawing.Font("Segoe UI", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option2Link.ForeColor = System.Drawing.Color.SlateGray
        Me.Option2Link.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.Option2Link.LinkColor = System.Drawing.Color.SkyBlue
        Me.Option2Link.Location = New System.Drawing.Point(139, 142)
        Me.Option2Link.Name = "Option2Link"
        Me.Option2Link.Size = New System.Drawing.Size(139, 25)
        Me.Option2Link.TabIndex = 104
        Me.Option2Link.TabStop = True
        Me.Option2Link.Text = "Continue to next prompt"
        Me.Option2Link.VisitedLinkColor = System.Drawing.Color.SkyBlue
        '
        'Option1Link
        '
        Me.Option1Link.ActiveLinkColor = System.Drawing.Color.DodgerBlue
        Me.Option1Link.BackColor = System.Drawing.Color.Transparent
        Me.Option1Link.Font = New System.Drawing.Font("Segoe UI", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option1Link.ForeColor = System.Drawing.Color.SlateGray
        Me.Option1Link.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.Option1Link.LinkColor = System.Drawing.Color.SkyBlue
        Me.Option1Link.Location = New System.Drawing.Point(10, 142)
        Me.Option1Link.Name = "Option1Link"
        Me.Option1Link.Size = New System.Drawing.Size(139, 26)
        Me.Option1Link.TabIndex = 103
        Me.Option1Link.TabStop = True
        Me.Option1Link.Text = "Continue anyways"
        Me.Option1Link.VisitedLinkColor = System.Drawing.Color.SkyBlue
        '
        'Option3Link
        '
        Me.Option3Link.ActiveLinkColor = System.Drawing.Color.DodgerBlue
        Me.Option3Link.BackColor = System.Drawing.Color.Transparent
        Me.Option3Link.Font = New System.Drawing.Font("Segoe UI", 7.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option3Link.ForeColor = System.Drawing.Color.SlateGray
        Me.Option3Link.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.Option3Link.LinkColor = System.Drawing.Color.SkyBlue
        Me.Option3Link.Location = New System.Drawing.Point(209, 120)
        Me.Option3Link.Name = "Option3Link"
        Me.Option3Link.Size = New System.Drawing.Size(67, 20)
        Me.Option3Link.TabIndex = 105
        Me.Option3Link.TabStop = True
        Me.Option3Link.Text = "Cancel"
        Me.Option3Link.VisitedLinkColor = System.Drawing.Color.SkyBlue
        '
        'ChoiceForm
        '
        Me.ClientSize = New System.Drawing.Size(283, 176)
        Me.Controls.Add(Me.Option3Link)
        Me.Controls.Add(Me.Option2Link)
        Me.Controls.Add(Me.Option1Link)
        Me.Controls.Add(Me.LogoBox)
        Me.Controls.Add(Me.DisplayLabel)
        Me.Controls.Add(Me.CmdExit)
        Me.Controls.Add(Me.Label2)
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ChoiceForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
