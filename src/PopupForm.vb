' Fades the popup out and closes it. The close button, the link label, the timeout timer and the
' public BeginFadeOut each stop the timeout and start the fade timer. Each fade tick lowers
' opacity by 0.03 until it falls below 0.04, then clears MainForm.cmd and closes the form.
' Hovering the close button swaps its background image.
Partial Public NotInheritable Class PopupForm


    Public IsActive As Boolean
    Private Sub fadeout_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fadeout.Tick
        ' Starting from full opacity, about 33 ticks pass before this branch is taken.
        If Me.Opacity < 0.04 Then
            My.Forms.MainForm.cmd = False
            fadeout.Stop()
            Close()
        Else
            Me.Opacity = Me.Opacity - 0.03
        End If
        ' Runs on every tick, including the one that closes the form.
        Module1.TweenAlphaLeft(Module1.TweenTarget)
    End Sub
    Private Sub cmd_exit_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_exit.MouseEnter
        cmd_exit.SuspendLayout()
        cmd_exit.BackgroundImage = My.Resources.closecmdover
        cmd_exit.ResumeLayout()
    End Sub

    Private Sub cmd_exit_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_exit.MouseLeave
        cmd_exit.SuspendLayout()
        cmd_exit.BackgroundImage = My.Resources.closecmdnormal
        cmd_exit.ResumeLayout()
    End Sub

    Private Sub cmd_exit_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private counter As Integer

    Private Sub cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_exit.Click
        ' Stopping the timeout first keeps it from firing again during the fade.
        timeoutt.Stop()
        fadeout.Start()
    End Sub

    Private Sub timeoutt_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timeoutt.Tick
        timeoutt.Stop()
        fadeout.Start()
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        timeoutt.Stop()
        fadeout.Start()
    End Sub
    Public Sub BeginFadeOut()
        timeoutt.Stop()
        fadeout.Start()
    End Sub

End Class
