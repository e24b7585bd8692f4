' Stand-in for the NicerProgressbar control library, which is not to be had: DelayScheduler is a
' plain progress bar from 0 to 100.
Namespace Global.NicerProgressbar

    Public Class DelayScheduler
        Inherits ProgressBar

        ''' <summary>
        ''' Shows value, from 0 to 100. The stand-in draws no animation.
        ''' </summary>
        Public Sub SetProgress(ByVal value As Integer, ByVal animate As Boolean)
            Me.Value = value
        End Sub
    End Class

End Namespace
