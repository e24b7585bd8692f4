Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents RootPanel As System.Windows.Forms.Panel
    Friend WithEvents HeaderPanel As System.Windows.Forms.Panel
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents FooterPanel As System.Windows.Forms.Panel
    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents TrayMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ShowMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrayMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SidebarPanel As System.Windows.Forms.Panel
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents ToolbarPanel As System.Windows.Forms.Panel
    Friend WithEvents ListPanel As System.Windows.Forms.Panel
    Friend WithEvents CountLabel As System.Windows.Forms.Label
    Friend WithEvents DetailPanel As System.Windows.Forms.Panel
    Friend WithEvents ValueLabel As System.Windows.Forms.Label
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents PathLabel As System.Windows.Forms.Label
    Friend WithEvents ContentPanel As System.Windows.Forms.Panel
    Friend WithEvents PollTimer As System.Windows.Forms.Timer
    Friend WithEvents AutoSaveTimer As System.Windows.Forms.Timer
    Friend WithEvents Worker As System.ComponentModel.BackgroundWorker
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents HelpLink As System.Windows.Forms.LinkLabel
    Friend WithEvents HomeLink As System.Windows.Forms.LinkLabel
    Friend WithEvents BannerPanel As System.Windows.Forms.Panel
    Friend WithEvents InfoPanel As System.Windows.Forms.Panel
    Friend WithEvents SummaryPanel As System.Windows.Forms.Panel
    Friend WithEvents HintLabel As System.Windows.Forms.Label
    Friend WithEvents ErrorPanel As System.Windows.Forms.Panel
    Friend WithEvents GroupPanel As System.Windows.Forms.Panel
    Friend WithEvents BorderPanel As System.Windows.Forms.Panel
    Friend WithEvents ItemCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents ItemList As System.Windows.Forms.ListBox
    Friend WithEvents ActionPanel2 As System.Windows.Forms.Panel
    Friend WithEvents ActionLabel As System.Windows.Forms.Label
    Friend WithEvents SecondaryLabel As System.Windows.Forms.Label
    Friend WithEvents ActionSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StripPanel As System.Windows.Forms.Panel
    Friend WithEvents PrimaryHost As DoubleBufferedPanel
    Friend WithEvents LeftHost As DoubleBufferedLabel
    Friend WithEvents SecondaryHost As DoubleBufferedPanel
    Friend WithEvents Slot1 As DoubleBufferedPictureBox
    Friend WithEvents Slot2 As DoubleBufferedLabel
    Friend WithEvents Slot3 As DoubleBufferedPictureBox
    Friend WithEvents Slot4 As DoubleBufferedLabel
    Friend WithEvents Slot5 As DoubleBufferedPictureBox
    Friend WithEvents Slot6 As DoubleBufferedLabel
    Friend WithEvents Slot7 As DoubleBufferedPanel
    Friend WithEvents Slot8 As DoubleBufferedPanel
    Friend WithEvents Slot9 As DoubleBufferedLabel
    Friend WithEvents Slot10 As DoubleBufferedLabel
    Friend WithEvents Slot11 As DoubleBufferedLabel
    Friend WithEvents Slot12 As DoubleBufferedLabel
    Friend WithEvents Slot13Label As System.Windows.Forms.Label
    Friend WithEvents Slot14 As DoubleBufferedPanel
    Friend WithEvents Slot15 As DoubleBufferedPanel
    Friend WithEvents Slot16 As DoubleBufferedLabel
    Friend WithEvents Slot17 As DoubleBufferedLabel
    Friend WithEvents Slot18 As DoubleBufferedPanel
    Friend WithEvents Slot19 As DoubleBufferedPictureBox
    Friend WithEvents Slot20 As DoubleBufferedLabel
    Friend WithEvents Slot21 As DoubleBufferedPictureBox
    Friend WithEvents Slot22 As DoubleBufferedLabel
    Friend WithEvents SyncTimer As System.Windows.Forms.Timer
    Friend WithEvents IdleTimer As System.Windows.Forms.Timer
    Friend WithEvents ProgressLabel As System.Windows.Forms.Label
    Friend WithEvents SubtitleLabel As System.Windows.Forms.Label
    Friend WithEvents SearchBox As System.Windows.Forms.TextBox
    Friend WithEvents ListFramePanel As System.Windows.Forms.Panel
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents ScrollPanel As System.Windows.Forms.Panel
    Friend WithEvents Slot23 As DoubleBufferedPanel
    Friend WithEvents LogLabel As System.Windows.Forms.Label
    Friend WithEvents TimeLabel As System.Windows.Forms.Label
    Friend WithEvents DateLabel As System.Windows.Forms.Label
    Friend WithEvents MetaLabel As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.ContentPanel = New System.Windows.Forms.Panel()
        Me.TitleLabel2 = New System.Windows.Forms.Label()
        Me.PathLabel = New System.Windows.Forms.Label()
        Me.RepairProgressBar = New DelayScheduler()
        Me.ActionPanel = New DoubleBufferedPanel()
        Me.ExitPanel = New System.Windows.Forms.Panel()
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me._components)
        Me.TrayMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.ShowMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me._components)
        Me.PollTimer = New System.Windows.Forms.Timer(Me._components)
        Me._okIcon = Global.___zalroto.My.Resources.Resources.tray_ok
        Me._pausedIcon = Global.___zalroto.My.Resources.Resources.tray_paused
        Me.TrayMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContentPanel
        '
        Me.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.ContentPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ContentPanel.Location = New System.Drawing.Point(20, 48)
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Size = New System.Drawing.Size(64, 64)
        Me.ContentPanel.TabIndex = 0
        '
        'TitleLabel2
        '
        Me.TitleLabel2.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.TitleLabel2.Location = New System.Drawing.Point(96, 48)
        Me.TitleLabel2.Name = "TitleLabel2"
        Me.TitleLabel2.Size = New System.Drawing.Size(284, 28)
        Me.TitleLabel2.TabIndex = 1
        Me.TitleLabel2.Text = "Zalroto"
        '
        'PathLabel
        '
        Me.PathLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PathLabel.ForeColor = System.Drawing.Color.Silver
        Me.PathLabel.Location = New System.Drawing.Point(96, 80)
        Me.PathLabel.Name = "PathLabel"
        Me.PathLabel.Size = New System.Drawing.Size(284, 32)
        Me.PathLabel.TabIndex = 2
        '
        'RepairProgressBar
        '
        Me.RepairProgressBar.Location = New System.Drawing.Point(20, 132)
        Me.RepairProgressBar.Name = "RepairProgressBar"
        Me.RepairProgressBar.Size = New System.Drawing.Size(360, 16)
        Me.RepairProgressBar.TabIndex = 3
        '
        'ActionPanel
        '
        Me.ActionPanel.BackColor = System.Drawing.Color.SteelBlue
        Me.ActionPanel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ActionPanel.Location = New System.Drawing.Point(20, 168)
        Me.ActionPanel.Name = "ActionPanel"
        Me.ActionPanel.Size = New System.Drawing.Size(120, 36)
        Me.ActionPanel.TabIndex = 4
        '
        'ExitPanel
        '
        Me.ExitPanel.BackColor = System.Drawing.Color.DimGray
        Me.ExitPanel.BackgroundImage = Global.___zalroto.My.Resources.Resources.confixclose_n
        Me.ExitPanel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ExitPanel.Location = New System.Drawing.Point(372, 8)
        Me.ExitPanel.Name = "ExitPanel"
        Me.ExitPanel.Size = New System.Drawing.Size(16, 16)
        Me.ExitPanel.TabIndex = 5
        '
        'TrayIcon
        '
        Me.TrayIcon.ContextMenuStrip = Me.TrayMenu
        Me.TrayIcon.Icon = Me._okIcon
        Me.TrayIcon.Text = "Zalroto"
        Me.TrayIcon.Visible = True
        '
        'TrayMenu
        '
        Me.TrayMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowMenuItem, Me.AboutMenuItem, Me.ExitMenuItem})
        Me.TrayMenu.Name = "TrayMenu"
        '
        'ShowMenuItem
        '
        Me.ShowMenuItem.Name = "ShowMenuItem"
        Me.ShowMenuItem.Text = "Show"
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Name = "AboutMenuItem"
        Me.AboutMenuItem.Text = "About"
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = "ExitMenuItem"
        Me.ExitMenuItem.Text = "Exit"
        '
        'MainForm
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(400, 224)
        Me.Controls.Add(Me.ExitPanel)
        Me.Controls.Add(Me.ActionPanel)
        Me.Controls.Add(Me.RepairProgressBar)
        Me.Controls.Add(Me.PathLabel)
        Me.Controls.Add(Me.TitleLabel2)
        Me.Controls.Add(Me.ContentPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zalroto"
        Me.TrayMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        AddHandler Me.FormClosing, AddressOf Me.MainForm_FormClosing
        AddHandler Me.MouseDown, AddressOf Me.MainForm_MouseDown
        AddHandler Me.ExitPanel.Click, AddressOf Me.OnMinimizeToTray
        AddHandler Me.ExitPanel.MouseEnter, AddressOf Me.OnPanelMouseEnter
        AddHandler Me.ExitPanel.MouseLeave, AddressOf Me.OnPanelMouseLeave
        AddHandler Me.ExitMenuItem.Click, AddressOf Me.OnCloseButtonClick
        ' The click's mouse capture is let go first, so the tray menu answers while the repair runs.
        AddHandler Me.ActionPanel.Click, Sub()
                                             Me.ActionPanel.Capture = False
                                             Me.RunRepair()
                                         End Sub
        AddHandler Me.ShowMenuItem.Click, Sub() Me.Show()
        AddHandler Me.AboutMenuItem.Click, Sub() Global.___zalroto.MainForm2.Show()
    End Sub
End Class
