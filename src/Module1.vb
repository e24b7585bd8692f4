''' <summary>
''' Moves the pop-up that is fading out a step left on each tick of its fade.
''' </summary>
Module Module1
    ''' <summary>
    ''' The open pop-up whose fade-out is running, or Nothing when there is none.
    ''' </summary>
    Public ReadOnly Property TweenTarget As PopupForm
        Get
            Return Application.OpenForms.OfType(Of PopupForm)().FirstOrDefault(Function(popup) popup.fadeout.Enabled)
        End Get
    End Property

    Public Sub TweenAlphaLeft(ByVal target As Form)
        If target IsNot Nothing Then target.Left -= 2
    End Sub
End Module
