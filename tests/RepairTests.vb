Imports System.IO
Imports Resources = ___zalroto.My.Resources.Resources

Public Class RepairTests
    ''' <summary>
    ''' With the stand-in commands found, a click on ActionPanel runs the four steps to success.
    ''' </summary>
    <Fact>
    Public Sub ActionPanelRunsTheRepairToSuccess()
        RunFrom(Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs")),
                Sub(form)
                    Ui.Click(form.ActionPanel)
                    Assert.Equal(100, form.RepairProgressBar.Value)
                    Assert.Equal(TextResources.SuccessTitleText, form.TitleLabel2.Text)
                    Assert.Equal(TextResources.SuccessDetailText, form.PathLabel.Text)
                    Assert.Same(Resources.icon_monitor_refresh, form.ContentPanel.BackgroundImage)
                    Assert.Same(Ui.Field(form, "_pausedIcon"), form.TrayIcon.Icon)
                    Assert.False(Ui.Field(form, "_isAnimating"))
                End Sub)
    End Sub

    ''' <summary>
    ''' A step whose command cannot start ends the repair in the error state.
    ''' </summary>
    <Fact>
    Public Sub RepairWhoseCommandCannotStartEndsInError()
        RunFrom(Path.GetTempPath(),
                Sub(form)
                    Ui.Click(form.ActionPanel)
                    Assert.Equal(0, form.RepairProgressBar.Value)
                    Assert.Equal(TextResources.ErrorTitleText, form.TitleLabel2.Text)
                    Assert.Equal(TextResources.ErrorDetailText, form.PathLabel.Text)
                    Assert.Same(Resources.icon_monitor_error, form.ContentPanel.BackgroundImage)
                    Assert.False(Ui.Field(form, "_isAnimating"))
                End Sub)
    End Sub

    ''' <summary>
    ''' Runs body with folder as both the working directory and the PATH that the steps search.
    ''' </summary>
    Private Shared Sub RunFrom(ByVal folder As String, ByVal body As Action(Of MainForm))
        Dim oldFolder = Environment.CurrentDirectory
        Dim oldPath = Environment.GetEnvironmentVariable("PATH")
        Environment.CurrentDirectory = folder
        Environment.SetEnvironmentVariable("PATH", folder)
        Try
            Ui.WithMainForm(body)
        Finally
            Environment.CurrentDirectory = oldFolder
            Environment.SetEnvironmentVariable("PATH", oldPath)
        End Try
    End Sub
End Class
