Imports Resources = ___zalroto.My.Resources.Resources

Public Class MainFormTests
    ''' <summary>
    ''' The program's main window holds its controls, and its tray icon shows with its menu.
    ''' </summary>
    <Fact>
    Public Sub StartShowsTheWindowAndTheTrayIcon()
        Ui.WithMainForm(Sub(form)
                            Dim app = Global.___zalroto.My.MyProject.Application
                            Ui.CallHidden(app, "OnCreateMainForm")
                            Assert.Same(form, app.GetType().GetProperty("MainForm", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(app))
                            For Each control As Control In {form.ContentPanel, form.TitleLabel2, form.PathLabel, form.RepairProgressBar, form.ActionPanel, form.ExitPanel}
                                Assert.Same(form, control.Parent)
                                Assert.True(control.Visible)
                            Next
                            Assert.True(form.TrayIcon.Visible)
                            Assert.Same(Resources.tray_ok, form.TrayIcon.Icon)
                            Assert.Same(form.TrayMenu, form.TrayIcon.ContextMenuStrip)
                            Assert.Equal(New ToolStripItem() {form.ShowMenuItem, form.AboutMenuItem, form.ExitMenuItem}, form.TrayMenu.Items.Cast(Of ToolStripItem)())
                        End Sub)
    End Sub

    ''' <summary>
    ''' ExitPanel hides the window to the tray and renames Show; Show brings the window back.
    ''' </summary>
    <Fact>
    Public Sub ExitPanelHidesToTrayAndShowBringsTheWindowBack()
        Ui.WithMainForm(Sub(form)
                            Ui.CallHidden(form.ExitPanel, "OnMouseEnter", EventArgs.Empty)
                            Assert.Same(Resources.confixclose_o, form.ExitPanel.BackgroundImage)
                            Ui.CallHidden(form.ExitPanel, "OnMouseLeave", EventArgs.Empty)
                            Assert.Same(Resources.confixclose_n, form.ExitPanel.BackgroundImage)

                            Ui.Click(form.ExitPanel)
                            Assert.False(form.Visible)
                            Assert.Equal(TextResources.HW, form.ShowMenuItem.Text)
                            form.ShowMenuItem.PerformClick()
                            Assert.True(form.Visible)
                        End Sub)
    End Sub

    ''' <summary>
    ''' A close that did not come through the tray's Exit is refused.
    ''' </summary>
    <Fact>
    Public Sub CloseNotFromExitIsCancelled()
        Ui.WithMainForm(Sub(form)
                            form.Close()
                            Assert.False(form.IsDisposed)
                            Assert.True(form.Visible)
                        End Sub)
    End Sub

    ''' <summary>
    ''' During a repair, Exit asks first; answers 2, 3 and 0 keep the window, and only 2 has it
    ''' close once the repair ends.
    ''' </summary>
    <Theory>
    <InlineData("Option2Link", True)>
    <InlineData("Option3Link", False)>
    <InlineData("CmdExit", False)>
    Public Sub ExitDuringRepairKeepsTheWindowUnlessTheAnswerIsOne(ByVal answer As String, ByVal closesAfterRepair As Boolean)
        Ui.WithMainForm(Sub(form)
                            Dim question As String = Nothing
                            Ui.SetField(form, "_isAnimating", True)
                            Ui.AnswerChoice(Function(dialog)
                                                question = dialog.DisplayLabel.Text
                                                Return dialog.Controls(answer)
                                            End Function)
                            form.ExitMenuItem.PerformClick()

                            Assert.Equal(TextResources.Im, question)
                            Assert.False(form.IsDisposed)
                            Assert.False(Ui.Field(form, "_exitRequested"))
                            Assert.Equal(closesAfterRepair, Ui.Field(form, "_closingHandled"))
                        End Sub)
    End Sub

    ''' <summary>
    ''' About opens the about box, and its close button closes it.
    ''' </summary>
    <Fact>
    Public Sub AboutOpensAndItsCloseButtonClosesIt()
        Ui.WithMainForm(Sub(form)
                            form.AboutMenuItem.PerformClick()
                            Dim about = Application.OpenForms.OfType(Of MainForm2)().Single()
                            Assert.True(about.Visible)
                            Assert.All({about.CmdExit, about.Label5}, Sub(c) Assert.Same(about, c.FindForm()))
                            Ui.Click(about.CmdExit)
                            Assert.True(about.IsDisposed)
                        End Sub)
    End Sub
End Class
