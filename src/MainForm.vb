' Declares one part of the partial MainForm class: the form's child controls and components, plus
' the private and public fields the rest of the class shares as state. No methods appear here, so
' each field below starts at its type's default (Nothing, False or 0) until other code assigns it.
' The controls are Friend WithEvents fields, so handlers elsewhere in the class can bind to them
' with Handles clauses. The Imports brings NetworkInterface into scope for the three adapter
' arrays near the end. NotInheritable keeps any subclass from adding to this state.
Imports System.Net.NetworkInformation

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new object to one of them unhooks every
    ''' Handles-bound handler from the old object and hooks it to the new one. Friend makes the
    ''' controls reachable from any code in the same assembly, not only from this form.
    ''' </summary>
    Friend WithEvents ExitPanel As System.Windows.Forms.Panel
    Friend WithEvents TitleLabel3 As System.Windows.Forms.Label
    Friend WithEvents ToolTipComponent As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' This field is typed DoubleBufferedPanel rather than Panel, like the other page fields and
    ''' the dashboard panels. Any instance assigned to it must be of that type, or the assignment
    ''' fails at compile or run time.
    ''' </summary>
    Friend WithEvents LoaderPage As DoubleBufferedPanel
    Friend WithEvents ContentPanel3 As System.Windows.Forms.Panel
    Friend WithEvents LoadingTitleLabel As System.Windows.Forms.Label
    Friend WithEvents LoadingPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' System.Windows.Forms.Timer raises Tick on the UI thread, as do WaitTimer and the two
    ''' keep-alive timers. Their handlers may therefore touch controls directly, but a slow handler
    ''' freezes the form while it runs.
    ''' </summary>
    Friend WithEvents LoadingTimer As System.Windows.Forms.Timer
    Friend WithEvents HomePage As DoubleBufferedPanel
    Friend WithEvents SettingsPage As DoubleBufferedPanel
    Friend WithEvents HelpPage As DoubleBufferedPanel
    Friend WithEvents AboutPage As DoubleBufferedPanel
    Friend WithEvents WaitTimer As System.Windows.Forms.Timer
    Friend WithEvents SecondLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents SixthPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents FirstLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents DetailLabel23 As System.Windows.Forms.Label
    Friend WithEvents DetailLabel22 As System.Windows.Forms.Label
    Friend WithEvents DetailLabel21 As System.Windows.Forms.Label
    Friend WithEvents DetailLabel20 As System.Windows.Forms.Label
    Friend WithEvents DetailLabel19 As System.Windows.Forms.Label
    Friend WithEvents DetailLabel18 As System.Windows.Forms.Label
    Friend WithEvents DetailLabel8 As System.Windows.Forms.Label
    Friend WithEvents DetailLabel9 As System.Windows.Forms.Label
    Friend WithEvents DetailPanel43 As System.Windows.Forms.Panel
    Friend WithEvents DetailLabel13 As System.Windows.Forms.Label
    Friend WithEvents _detailPanel44 As System.Windows.Forms.Panel
    Friend WithEvents _detailPanel5 As System.Windows.Forms.Panel
    Friend WithEvents _detailLabel10 As System.Windows.Forms.Label
    Friend WithEvents _detailPanel6 As System.Windows.Forms.Panel
    Friend WithEvents _notifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents _contextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _menuSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _detailPanel35 As System.Windows.Forms.Panel
    Friend WithEvents _detailLabel12 As System.Windows.Forms.Label
    Friend WithEvents _detailPanel36 As System.Windows.Forms.Panel
    Friend WithEvents _detailPanel9 As System.Windows.Forms.Panel
    Friend WithEvents _detailLabel14 As System.Windows.Forms.Label
    Friend WithEvents _detailPanel11 As System.Windows.Forms.Panel
    Friend WithEvents _detailLabel11 As System.Windows.Forms.Label
    Friend WithEvents _detailLabel27 As System.Windows.Forms.Label
    Friend WithEvents _detailLabel28 As System.Windows.Forms.Label
    Friend WithEvents _detailPanel13 As System.Windows.Forms.Panel
    ''' <summary>
    ''' BackgroundWorker runs DoWork on a thread-pool thread, so that handler must not touch
    ''' controls. ProgressChanged and RunWorkerCompleted are raised back on the synchronization
    ''' context that was current when RunWorkerAsync was called, which is the UI thread when started
    ''' from the form.
    ''' </summary>
    Friend WithEvents _backgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents _detailLabel17 As System.Windows.Forms.Label
    Friend WithEvents _detailPanel15 As System.Windows.Forms.Panel
    Friend WithEvents _detailPanel16 As System.Windows.Forms.Panel
    Friend WithEvents _detailPanel8 As System.Windows.Forms.Panel
    Friend WithEvents _detailLabel24 As System.Windows.Forms.Label
    Friend WithEvents _detailPanel18 As System.Windows.Forms.Panel
    Friend WithEvents _detailPanel17 As System.Windows.Forms.Panel
    Friend WithEvents _detailPanel19 As System.Windows.Forms.Panel
    Friend WithEvents _detailLabel31 As System.Windows.Forms.Label
    Friend WithEvents _listBox As System.Windows.Forms.ListBox
    Friend WithEvents _detailPanel20 As System.Windows.Forms.Panel
    Friend WithEvents _detailLabel32 As System.Windows.Forms.Label
    Friend WithEvents _detailLabel33 As System.Windows.Forms.Label
    Friend WithEvents _menuSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _detailPanel59 As System.Windows.Forms.Panel
    Friend WithEvents _dashboardPanel1 As DoubleBufferedPanel
    Friend WithEvents _homeCommand As DoubleBufferedLabel
    Friend WithEvents _dashboardPanel2 As DoubleBufferedPanel
    Friend WithEvents _dashboardPicture2 As DoubleBufferedPictureBox
    Friend WithEvents _settingsCommand As DoubleBufferedLabel
    Friend WithEvents _dashboardPicture6 As DoubleBufferedPictureBox
    Friend WithEvents _helpCommand As DoubleBufferedLabel
    Friend WithEvents _dashboardPicture7 As DoubleBufferedPictureBox
    Friend WithEvents _aboutCommand As DoubleBufferedLabel
    Friend WithEvents _dashboardPanel4 As DoubleBufferedPanel
    Friend WithEvents _dashboardPanel3 As DoubleBufferedPanel
    Friend WithEvents _dashboardLabel4 As DoubleBufferedLabel
    Friend WithEvents _dashboardLabel3 As DoubleBufferedLabel
    Friend WithEvents _dashboardLabel2 As DoubleBufferedLabel
    Friend WithEvents _dashboardLabel1 As DoubleBufferedLabel
    Friend WithEvents _label2 As System.Windows.Forms.Label
    Friend WithEvents _recentActivityPanel As DoubleBufferedPanel
    Friend WithEvents _keepAlivePanel As DoubleBufferedPanel
    Friend WithEvents _dashboardLabel11 As DoubleBufferedLabel
    Friend WithEvents _dashboardLabel12 As DoubleBufferedLabel
    Friend WithEvents _dashboardPanel8 As DoubleBufferedPanel
    Friend WithEvents _dashboardPicture9 As DoubleBufferedPictureBox
    Friend WithEvents _dashboardLabel14 As DoubleBufferedLabel
    Friend WithEvents _dashboardPicture10 As DoubleBufferedPictureBox
    Friend WithEvents _dashboardLabel13 As DoubleBufferedLabel
    Friend WithEvents _keepAliveCmdAnimator As System.Windows.Forms.Timer
    Friend WithEvents _keepAliveAnimatPause As System.Windows.Forms.Timer
    Friend WithEvents _label3 As System.Windows.Forms.Label
    Friend WithEvents _textBox As System.Windows.Forms.TextBox
    Friend WithEvents _panel2 As System.Windows.Forms.Panel
    Friend WithEvents _panel4 As System.Windows.Forms.Panel
    Friend WithEvents _dashboardPanel9 As DoubleBufferedPanel
    Friend WithEvents _label58 As System.Windows.Forms.Label
    Friend WithEvents _label59 As System.Windows.Forms.Label
    Friend WithEvents _linkLabel20 As System.Windows.Forms.LinkLabel
    Friend WithEvents _linkLabel23 As System.Windows.Forms.LinkLabel
    Friend WithEvents _fixerPage As DoubleBufferedPanel
    Friend WithEvents _dashboardPicture1 As DoubleBufferedPictureBox
    Friend WithEvents _dashboardPanel6 As DoubleBufferedPanel
    Friend WithEvents _dashboardLabel8 As DoubleBufferedLabel
    Friend WithEvents _dashboardLabel9 As DoubleBufferedLabel
    Friend WithEvents _dashboardLabel10 As DoubleBufferedLabel
    Friend WithEvents _dashboardPicture3 As DoubleBufferedPictureBox
    Friend WithEvents _dashboardPanel5 As DoubleBufferedPanel
    Friend WithEvents _dashboardLabel6 As DoubleBufferedLabel
    Friend WithEvents _dashboardLabel5 As DoubleBufferedLabel
    Friend WithEvents _dashboardLabel15 As DoubleBufferedLabel
    Friend WithEvents _label4 As System.Windows.Forms.Label

    ' DRAG AND MOVE PROPERTIES
    Private _isDragging2 As Boolean
    ''' <summary>
    ''' Point is a structure, so this field holds its own copy of the coordinates. Changing X or Y
    ''' on a copy read out of it leaves the field unchanged; write the whole Point back instead.
    ''' </summary>
    Private _lastMousePosition As Point
    Private _formStartPosition As Point
    Private _dragOffsetX As Integer
    Private _dragOffsetY As Integer

    ''' <summary>
    ''' These flags start False, so any check of them before code sets them reads as "not dragging",
    ''' "no exit requested" and "no fix running".
    ''' </summary>
    Private _isDragging As Boolean
    Private _exitRequested As Boolean
    Private _isFixRunning As Boolean

    'taskbar icon icons
    Private _okIcon As System.Drawing.Icon
    ''' <summary>
    ''' Icon implements IDisposable and wraps a native icon handle, as do the Bitmap, SolidBrush and
    ''' StringFormat fields further down. Each new instance assigned over an old one leaves the old
    ''' handle alive until it is disposed or collected.
    ''' </summary>
    Private _warningIcon As System.Drawing.Icon
    Private _errorIcon As System.Drawing.Icon
    Private _infoIcon As System.Drawing.Icon
    Private _idleIcon As System.Drawing.Icon
    Private _activeIcon As System.Drawing.Icon
    Private _pausedIcon As System.Drawing.Icon

    Private _isKeepAliveRunning As Boolean
    ''' <summary>
    ''' IsBusy is a plain public field, not a property. Other forms can read and write it with no
    ''' change notification and no locking, so writes from a background thread are not synchronized
    ''' with the UI thread.
    ''' </summary>
    Public IsBusy As Boolean
    ''' <summary>
    ''' PopupForm clears it as it closes.
    ''' </summary>
    Public cmd As Boolean
    Private _isEnabled As Boolean
    Private _isLoadingComplete As Boolean
    ''' <summary>
    ''' Holds a SplashForm reference, which is Nothing until assigned; members reached through it
    ''' before then throw NullReferenceException.
    ''' </summary>
    Private _state As SplashForm
    Private _isAnimating As Boolean
    Private _closingHandled As Boolean

    Private _selectedItem As ListViewItem
    ''' <summary>
    ''' The dictionary's default comparer makes its keys case-sensitive, so "Name" and "name" are
    ''' separate entries. Values are stored as Object and must be cast back to their real type when
    ''' read; Nothing is allowed as a value but not as a key.
    ''' </summary>
    Private _settingsValues As Dictionary(Of String, Object)

    ''' <summary>
    ''' Each Bitmap holds GDI+ memory for its pixels, so keeping many decoded images in fields keeps
    ''' that memory in use for as long as the form lives.
    ''' </summary>
    Private _normalBitmap As Bitmap
    Private _dangerBitmap As Bitmap
    Private _activeBitmap As Bitmap
    Private _alertBitmap As Bitmap
    Private _pageBitmap As Bitmap
    Private _hoverBitmap As Bitmap
    Private _pictureBitmap07 As Bitmap
    Private _pictureBitmap08 As Bitmap
    Private _pictureBitmap09 As Bitmap
    Private _pictureBitmap10 As Bitmap
    Private _pictureBitmap11 As Bitmap
    Private _pictureBitmap12 As Bitmap
    Private _pictureBitmap13 As Bitmap
    Private _pictureBitmap14 As Bitmap

    ''' <summary>
    ''' SolidBrush and StringFormat are disposable GDI+ objects. Holding them in fields lets paint
    ''' code reuse one instance instead of constructing a new one on every paint.
    ''' </summary>
    Private _brush1 As SolidBrush
    Private _brush2 As SolidBrush
    Private _brush3 As SolidBrush
    Private _brush4 As SolidBrush
    Private _stringFormat1 As StringFormat
    Private _stringFormat2 As StringFormat
    Private _stringFormat3 As StringFormat
    ''' <summary>
    ''' This is the Visual Basic Collection type, whose indexes start at 1, not 0. Item(0) throws,
    ''' and for a collection of n items the last one is Item(n).
    ''' </summary>
    Private _imageCollection As Collection

    ''' <summary>
    ''' Frame bitmaps are kept in separate numbered fields rather than an array, so code that steps
    ''' through frames must name each field or gather them into a list itself.
    ''' </summary>
    Private _frameImage02 As Bitmap
    Private _frameImage03 As Bitmap
    Private _frameImage04 As Bitmap
    Private _frameImage05 As Bitmap
    Private _frameImage06 As Bitmap
    Private _frameImage07 As Bitmap
    Private _frameImage08 As Bitmap
    Private _frameImage09 As Bitmap
    Private _frameImage10 As Bitmap
    Private _frameImage11 As Bitmap
    Private _frameImage12 As Bitmap
    Private _frameImage13 As Bitmap
    Private _frameImage14 As Bitmap
    Private _frameImage15 As Bitmap
    Private _frameImage16 As Bitmap
    Private _frameImage17 As Bitmap
    Private _frameImage18 As Bitmap
    Private _frameImage19 As Bitmap
    Private _frameImage20 As Bitmap
    Private _frameImage21 As Bitmap
    Private _frameImage22 As Bitmap
    Private _frameImage23 As Bitmap
    Private _frameImage24 As Bitmap
    Private _frameImage25 As Bitmap
    Private _frameImage26 As Bitmap
    Private _frameImage27 As Bitmap
    Private _frameImage28 As Bitmap
    Private _frameImage29 As Bitmap
    Private _frameImage30 As Bitmap
    Private _frameImage31 As Bitmap
    Private _frameImage32 As Bitmap

    Private _keepAliveImage32 As Bitmap
    Private _keepAliveImage33 As Bitmap
    Private _keepAliveImage34 As Bitmap
    Private _keepAliveImage35 As Bitmap

    Private _activeIndex As Integer
    ''' <summary>
    ''' The list is Nothing until constructed, so Count or Add before that throws. _activeIndex and
    ''' _itemCount both start at 0, which is a valid index only once the list holds at least one
    ''' item.
    ''' </summary>
    Private _items As List(Of Device)
    Private _currentItem As Device
    Private _itemCount As Integer

    ''' <summary>
    ''' Three NetworkInterface arrays are declared here and below. Each is Nothing until assigned,
    ''' and _adapterIndex starts at 0, so it must be checked against an array's Length before
    ''' indexing.
    ''' </summary>
    Private _networkInterfaces As NetworkInterface()
    Private _isNetworkChecked As Boolean
    Private _isPingSent As Boolean
    Private _isConnected As Boolean
    Private _retryCount As Integer

    ''' <summary>
    ''' Shared means one value for the whole process, read and written through
    ''' MainForm.SharedMessage by any form, and kept even when no MainForm instance exists.
    ''' </summary>
    Public Shared SharedMessage As String

    Private _fixStatus As String
    Private _interfaces As NetworkInterface()
    Private _adapters As NetworkInterface()
    Private _adapterIndex As Integer
    Private _connected As Boolean
    Private _addressFound As Boolean
    Private _anyAdapterUp As Boolean
    ''' <summary>
    ''' Long holds byte totals up to 9,223,372,036,854,775,807; an Integer would overflow past
    ''' 2,147,483,647 bytes, about 2 GB.
    ''' </summary>
    Private _totalBytes As Long
    Private _isUpdateNeeded As Boolean
    Private _isHelpVisible As Boolean
    Private _isShown As Boolean
End Class
