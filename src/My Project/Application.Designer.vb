Namespace My

    ''' <summary>
    ''' Starts the program with MainForm as its main window.
    ''' </summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.___zalroto.MainForm
        End Sub
    End Class

End Namespace
