Public Class PopupFormTests
    ''' <summary>
    ''' The close panel, like BeginFadeOut, stops the timeout and fades the pop-up out while it
    ''' moves left; it closes nearly transparent and clears MainForm.cmd.
    ''' </summary>
    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub PopupFadesOutMovingLeftAndCloses(ByVal byClosePanel As Boolean)
        Ui.WithMainForm(Sub(main)
                            main.cmd = True
                            Dim popup As New PopupForm()
                            popup.Show()
                            Dim startLeft = popup.Left
                            Assert.True(popup.timeoutt.Enabled)
                            If byClosePanel Then Ui.Click(popup.cmd_exit) Else popup.BeginFadeOut()
                            Assert.False(popup.timeoutt.Enabled)

                            Dim lowest = popup.Opacity, leftmost = startLeft
                            Dim deadline = DateTime.Now.AddSeconds(30)
                            Do Until popup.IsDisposed OrElse DateTime.Now > deadline
                                lowest = Math.Min(lowest, popup.Opacity)
                                leftmost = Math.Min(leftmost, popup.Left)
                                Application.DoEvents()
                            Loop
                            Assert.True(popup.IsDisposed)
                            Assert.True(lowest < 0.1)
                            Assert.True(leftmost < startLeft)
                            Assert.False(main.cmd)
                        End Sub)
    End Sub
End Class
