Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents CmdExit2 As System.Windows.Forms.Panel
    Friend WithEvents CmdClose2 As System.Windows.Forms.Panel
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label210 As System.Windows.Forms.Label
    Friend WithEvents Panel102 As System.Windows.Forms.Panel
    Friend WithEvents CmdHome2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents CmdAdvanced2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox42 As System.Windows.Forms.PictureBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents CmdTesting2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox32 As System.Windows.Forms.PictureBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents CmdFreeRam2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox52 As System.Windows.Forms.PictureBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents PictureBox123 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox112 As System.Windows.Forms.PictureBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents ToolTip12 As System.Windows.Forms.ToolTip
    Friend WithEvents LoaderPanel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents LoadingTitle2 As System.Windows.Forms.Label
    Friend WithEvents Panel32 As System.Windows.Forms.Panel
    Friend WithEvents Panel42 As System.Windows.Forms.Panel
    Friend WithEvents LoadingTimer2 As System.Windows.Forms.Timer
    Friend WithEvents HomePanel2 As System.Windows.Forms.Panel
    Friend WithEvents SettingsPanel2 As System.Windows.Forms.Panel
    Friend WithEvents HelpPanel2 As System.Windows.Forms.Panel
    Friend WithEvents AboutPanel2 As System.Windows.Forms.Panel
    Friend WithEvents WaiterTimer2 As System.Windows.Forms.Timer
    Friend WithEvents LinkLabel22 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox62 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel12 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label232 As System.Windows.Forms.Label
    Friend WithEvents Label222 As System.Windows.Forms.Label
    Friend WithEvents Label212 As System.Windows.Forms.Label
    Friend WithEvents Label202 As System.Windows.Forms.Label
    Friend WithEvents Label192 As System.Windows.Forms.Label
    Friend WithEvents Label182 As System.Windows.Forms.Label
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel43 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel44 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TraySeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FixNowMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraySeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EnableMonitorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel35 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel36 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents MonitoringTimer As System.Windows.Forms.Timer
    Friend WithEvents MonitorPanel As System.Windows.Forms.Panel
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Panel122 As System.Windows.Forms.Panel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents FixNotifyTimer As System.Windows.Forms.Timer
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel21 As System.Windows.Forms.Panel

    Private _dragOffset As System.Drawing.Point
    Private _dragStart As System.Drawing.Point
    Private _lastX As Integer
    Private _lastY As Integer
    Private _isLoading As Boolean
    Private _isMonitoring As Boolean
    Private _isFixing As Boolean
    Private _iconOk As System.Drawing.Icon
    Private _iconWarn As System.Drawing.Icon
    Private _iconError As System.Drawing.Icon
    Private _iconIdle As System.Drawing.Icon
    Private _iconBusy As System.Drawing.Icon
    Private _iconAlert As System.Drawing.Icon
    Private _iconMuted As System.Drawing.Icon
    Private _tickCount As Integer
    Public _isRunning As Boolean
    Private _isConfigured As Boolean
    Private MonitorState As MonitorStatus
    Private _isAutoFix As Boolean
    Private _isTesting As Boolean
    Public StatusCode As Integer
    Private _bmpOk As System.Drawing.Bitmap
    Private _bmpWarn As System.Drawing.Bitmap
    Private _bmpError As System.Drawing.Bitmap
    Private _bmpIdle As System.Drawing.Bitmap
    Private _isClosing As Boolean
    Public Shared _appVersion As String
    Private _logText As String
End Class
