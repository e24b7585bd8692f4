''' <summary>
''' Lets the user pick one of three options through link labels: each link stores 1, 2 or 3 in
''' SelectedOption and closes the form. The close button closes it without setting SelectedOption,
''' so the field keeps its earlier value, which is 0 on a new form. The close button shows a hover
''' image while the mouse is over it.
''' </summary>
Public NotInheritable Class ChoiceForm
    Private m_canDrag As Boolean
    Private m_ClickPoint As Point
    ''' <summary>
    ''' The caller reads this after the form closes, so it must be set before Close runs.
    ''' </summary>
    Public SelectedOption As Integer

    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub CmdExit_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.MouseEnter
        ' Layout is suspended around the image swap so the button lays out once, after the new
        ' image is set.
        CmdExit.SuspendLayout()
        ' The MouseLeave handler restores the normal image, so these two handlers must stay
        ' paired.
        CmdExit.BackgroundImage = My.Resources.closecmdover
        CmdExit.ResumeLayout()
    End Sub

    Private Sub CmdExit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.MouseLeave
        CmdExit.SuspendLayout()
        CmdExit.BackgroundImage = My.Resources.closecmdnormal
        CmdExit.ResumeLayout()
    End Sub

    Private Sub DisplayLabel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub Label2_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ChoiceForm_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
                m_canDrag = False
        End Select
    End Sub

    Private Sub Option1Link_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Option1Link.LinkClicked
        SelectedOption = 1
        Me.Close()
    End Sub

    Private Sub Option2Link_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Option2Link.LinkClicked
        SelectedOption = 2
        Me.Close()
    End Sub

    Private Sub Option3Link_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Option3Link.LinkClicked
        SelectedOption = 3
        Me.Close()
    End Sub
End Class
