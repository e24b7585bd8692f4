' Decides how the main window closes and handles a few small window events. MainForm_FormClosing
' reads the shared flags _exitRequested, _isFixRunning and _isAnimating. From them it lets a
' Windows shutdown end the program at once, cancels the close, or asks the user through a
' ChoiceForm before going on to EndProgram. OnCloseButtonClick sets _exitRequested before calling
' Close, so a close with that flag unset is cancelled unless Windows is shutting down. The other
' handlers hide the window, swap the exit panel's hover image, clear drag flags, and
' GetStateBitmap picks one of four bitmaps.
Imports System.Text
Imports System.Text.RegularExpressions _
    , System.Net _
    , System.ComponentModel _
    , System.Management _
    , System.Globalization _
    , System.IO

Partial Public Class MainForm
    Inherits Form

    Friend WithEvents ConfigPanel As DoubleBufferedPanel
    Friend WithEvents HelpLink2 As LinkLabel
    Friend WithEvents SupportLink As LinkLabel
    Friend WithEvents ContactLink As LinkLabel
    Friend WithEvents ForumLink As LinkLabel
    Friend WithEvents WebsiteLink As LinkLabel
    Friend WithEvents DocsLink As LinkLabel
    Friend WithEvents ReportLink As LinkLabel
    Friend WithEvents UpdateLink As LinkLabel
    Friend WithEvents StatusLabel2 As Label
    Friend WithEvents LogoPicture As PictureBox
    Friend WithEvents TitleLabel2 As Label
    Friend WithEvents RepairProgressBar As DelayScheduler
    Friend WithEvents FixerPanel As DoubleBufferedPanel
    Friend WithEvents FirstPicture As DoubleBufferedPictureBox
    Friend WithEvents ResultPanel As DoubleBufferedPanel
    Friend WithEvents ActionPanel As DoubleBufferedPanel
    Friend WithEvents HeaderLabel As DoubleBufferedLabel
    Friend WithEvents MessageLabel2 As DoubleBufferedLabel
    Friend WithEvents FooterLabel As DoubleBufferedLabel
    Friend WithEvents HeaderPicture As DoubleBufferedPictureBox
    Friend WithEvents ProgressPanel As DoubleBufferedPanel
    Friend WithEvents CounterLabel As DoubleBufferedLabel
    Friend WithEvents StepLabel As DoubleBufferedLabel
    Friend WithEvents HintLabel2 As DoubleBufferedLabel
    Friend WithEvents TimerLabel As DoubleBufferedLabel
    Friend WithEvents BannerPicture As DoubleBufferedPictureBox
    Friend WithEvents ContentPanel2 As Panel
    Friend WithEvents NoteLabel As Label
    Friend WithEvents FooterPanel2 As Panel
End Class
Partial Public NotInheritable Class MainForm
    Inherits Form

    ''' <summary>
    ''' Runs once, before the class is first used. The AssemblyResolver call is made before
    ''' SharedMessage is read through ResourceKey.
    ''' </summary>
    Shared Sub New()
        AssemblyResolver.xg()
        SharedMessage = ResourceKey.ajr(ResourceKey.KeyAscii)
    End Sub

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        ' A Windows shutdown ends the program straight away, with no dialog and no flag checks, so
        ' the shutdown is not held up.
        If CloseReasonHelper.Invoke(e, CloseReasonHelper.GetCloseReason) = CloseReason.WindowsShutDown Then
            EndProgram()
            Exit Sub
        End If

        ' The close was not started through OnCloseButtonClick, so it is cancelled and the window
        ' stays open.
        If Not _exitRequested Then
            CloseDialogHelper.Invoke(e, True, CloseDialogHelper.SetCancel)
            Exit Sub
        End If

        If _isFixRunning Then
            ' A fix is running, so the user is asked what to do through three link options before
            ' anything ends.
            Dim closeDialog As ChoiceForm = New ChoiceForm()
            LabelHelper.Invoke(closeDialog.DisplayLabel, TextResources.Ii, LabelHelper.SetText)
            TextBinder.Invoke(closeDialog.Option1Link, TextResources.Il, TextBinder.SetLinkText)
            TextBinder.Invoke(closeDialog.Option2Link, TextResources.Ik, TextBinder.SetLinkText)
            TextBinder.Invoke(closeDialog.Option3Link, TextResources.[In], TextBinder.SetLinkText)
            ' The timer is stopped before the dialog and started again on the paths that stay open.
            ' The path that goes on to EndProgram does not start it again.
            TimerHelper.Invoke(RefreshTimer, TimerHelper.StopTimer)
            closeDialog.ShowDialog()
            closeDialog.Dispose()

            ' Dialog results 2, 3 and 0 keep the window open. Any other value falls through to
            ' EndProgram.
            If closeDialog.SelectedOption = 2 Then
                CloseDialogHelper.Invoke(e, True, CloseDialogHelper.SetCancel)
                _exitRequested = False
                TimerHelper.Invoke(RefreshTimer, TimerHelper.StartTimer)
                Exit Sub
            End If

            If closeDialog.SelectedOption = 3 Or closeDialog.SelectedOption = 0 Then
                CloseDialogHelper.Invoke(e, True, CloseDialogHelper.SetCancel)
                _exitRequested = False
                TimerHelper.Invoke(RefreshTimer, TimerHelper.StartTimer)
                ' Besides keeping the window open, options 3 and 0 click ShowMenuItem, which runs
                ' whatever handler that item has.
                ComponentBinder.Invoke(ShowMenuItem, ComponentBinder.PerformClick)
                Exit Sub
            End If

            EndProgram()
            Exit Sub
        End If

        If _isAnimating Then
            ' Same kind of dialog as the fix path, with other texts. Here the refresh timer is
            ' neither stopped nor restarted.
            Dim closeDialog As ChoiceForm = New ChoiceForm()
            LabelHelper.Invoke(closeDialog.DisplayLabel, TextResources.Im, LabelHelper.SetText)
            TextBinder.Invoke(closeDialog.Option1Link, TextResources.Ip, TextBinder.SetLinkText)
            TextBinder.Invoke(closeDialog.Option2Link, TextResources.Io, TextBinder.SetLinkText)
            TextBinder.Invoke(closeDialog.Option3Link, TextResources.Ib, TextBinder.SetLinkText)
            closeDialog.ShowDialog()
            closeDialog.Dispose()

            If closeDialog.SelectedOption = 2 Then
                CloseDialogHelper.Invoke(e, True, CloseDialogHelper.SetCancel)
                _exitRequested = False
                ' Only option 2 on this path sets _closingHandled. Option 3 or 0 cancels without
                ' setting it.
                _closingHandled = True
                Exit Sub
            End If

            If closeDialog.SelectedOption = 3 Or closeDialog.SelectedOption = 0 Then
                CloseDialogHelper.Invoke(e, True, CloseDialogHelper.SetCancel)
                _exitRequested = False
                Exit Sub
            End If

            EndProgram()
            Exit Sub
        End If

        ' No fix or animation is running, so an accepted close goes straight to EndProgram.
        EndProgram()
    End Sub

    ''' <summary>
    ''' Ends the program at once, so nothing still on the stack, such as a running repair, goes on.
    ''' </summary>
    Private Sub EndProgram()
        ' The tray icon is taken away first: under Mono a still-shown icon's finalizer fails as the program ends.
        CloseDialogHelper.Invoke(TrayIcon, False, CloseDialogHelper.SetVisible)
        End
    End Sub

    Private Sub MainForm_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Only the left button is handled. For any other button _isDragging2 keeps its value.
        If MouseButtonHelper.Invoke(e, MouseButtonHelper.GetButton) <> MouseButtons.Left Then Exit Sub
        _isDragging2 = False
    End Sub

    Private Sub OnCloseButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' MainForm_FormClosing reads this flag while Close runs, so it is set first.
        _exitRequested = True
        Me.Close()
    End Sub


    ''' <summary>
    ''' Hide does not raise FormClosing, so the form stays alive and none of the close checks run.
    ''' ShowMenuItem gets its text from TextResources.HW first.
    ''' </summary>
    Private Sub OnMinimizeToTray(ByVal sender As Object, ByVal e As EventArgs)
        TextBinder.Invoke(ShowMenuItem, TextResources.HW, TextBinder.SetMenuItemText)
        _isDragging = False
        Me.Hide()
    End Sub

    Private Sub OnPanelMouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The hover image is shown while the pointer is over the exit panel. OnPanelMouseLeave
        ' puts the normal image back.
        ExitPanel.BackgroundImage = My.Resources.confixclose_o
    End Sub

    Private Sub OnPanelMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        ExitPanel.BackgroundImage = My.Resources.confixclose_n
    End Sub

    ''' <summary>
    ''' Picks from pressed and _isFixRunning. For example, pressed True with a fix running gives
    ''' _alertBitmap, pressed True with no fix gives _dangerBitmap, and the default call with no fix
    ''' gives _normalBitmap.
    ''' </summary>
    Private Function GetStateBitmap(Optional ByVal pressed As Boolean = False) As Bitmap
        If pressed = True Then
            If _isFixRunning = True Then Return _alertBitmap
            Return _dangerBitmap
        End If
        If _isFixRunning = True Then Return _activeBitmap
        Return _normalBitmap
    End Function

End Class
