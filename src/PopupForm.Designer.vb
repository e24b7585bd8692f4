<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PopupForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmd_exit As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents comeout As System.Windows.Forms.Timer
    Friend WithEvents fadeout As System.Windows.Forms.Timer
    Friend WithEvents timeoutt As System.Windows.Forms.Timer
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cmd_exit = New System.Windows.Forms.Panel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.fadeout = New System.Windows.Forms.Timer(Me.components)
        Me.timeoutt = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'cmd_exit
        '
        Me.cmd_exit.BackColor = System.Drawing.Color.DimGray
        Me.cmd_exit.BackgroundImage = Global.___zalroto.My.Resources.Resources.closecmdnormal
        Me.cmd_exit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_exit.Location = New System.Drawing.Point(252, 8)
        Me.cmd_exit.Name = "cmd_exit"
        Me.cmd_exit.Size = New System.Drawing.Size(16, 16)
        Me.cmd_exit.TabIndex = 0
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.LinkColor = System.Drawing.Color.SkyBlue
        Me.LinkLabel3.Location = New System.Drawing.Point(12, 64)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.TabIndex = 1
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Close"
        '
        'fadeout
        '
        Me.fadeout.Interval = 30
        '
        'timeoutt
        '
        Me.timeoutt.Enabled = True
        Me.timeoutt.Interval = 8000
        '
        'PopupForm
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(280, 96)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.cmd_exit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "PopupForm"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
