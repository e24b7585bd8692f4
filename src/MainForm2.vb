''' <summary>
''' Hosts a form with its own close button that closes the form and swaps its background between a
''' hover and a normal resource image as the mouse enters and leaves, the same as in ChoiceForm.
''' </summary>
Public NotInheritable Class MainForm2
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub CmdExit_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.MouseEnter
        CmdExit.SuspendLayout()
        CmdExit.BackgroundImage = My.Resources.closecmdover
        CmdExit.ResumeLayout()
    End Sub

    Private Sub CmdExit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.MouseLeave
        CmdExit.SuspendLayout()
        CmdExit.BackgroundImage = My.Resources.closecmdnormal
        CmdExit.ResumeLayout()
    End Sub
End Class
