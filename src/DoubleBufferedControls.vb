''' <summary>
''' Controls that paint through an off-screen buffer, so redrawing them does not flicker.
''' </summary>
Public Class DoubleBufferedPanel
    Inherits Panel

    Public Sub New()
        DoubleBuffered = True
    End Sub
End Class

Public Class DoubleBufferedLabel
    Inherits Label

    Public Sub New()
        DoubleBuffered = True
    End Sub
End Class

Public Class DoubleBufferedPictureBox
    Inherits PictureBox

    Public Sub New()
        DoubleBuffered = True
    End Sub
End Class
