Public Class ChoiceFormTests
    ''' <summary>
    ''' Each link answers with its number and closes the dialog; the close button answers 0.
    ''' </summary>
    <Theory>
    <InlineData("Option1Link", 1)>
    <InlineData("Option2Link", 2)>
    <InlineData("Option3Link", 3)>
    <InlineData("CmdExit", 0)>
    Public Sub AnswerComesFromTheClickedControl(ByVal control As String, ByVal expected As Integer)
        Ui.Run(Sub()
                   Dim dialog As New ChoiceForm()
                   LabelHelper.Invoke(dialog.DisplayLabel, TextResources.Im, LabelHelper.SetText)
                   TextBinder.Invoke(dialog.Option1Link, TextResources.Ip, TextBinder.SetLinkText)
                   Ui.AnswerChoice(Function(shown) shown.Controls(control))
                   dialog.ShowDialog()
                   Assert.Equal(expected, dialog.SelectedOption)
               End Sub)
    End Sub
End Class
