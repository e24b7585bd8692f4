' Stand-in for the program's hidden-string parts (its string table, resource keys, text resources
' and embedded-assembly resolver), whose real code is not part of this source. Nothing is decoded
' here: each call hands back what it was given, and each text holds its own name.

''' <summary>
''' Hands the encoded text back unchanged.
''' </summary>
Friend NotInheritable Class StringTable
    Public Shared Function Decode(ByVal text As String) As String
        Return text
    End Function
End Class

Friend NotInheritable Class ResourceKey
    Public Const KeyAscii As String = "KeyAscii"

    Public Shared Function ajr(ByVal key As String) As String
        Return key
    End Function
End Class

Friend NotInheritable Class TextResources
    Public Const StartingTitleText As String = "StartingTitleText"
    Public Const WorkingTitleText As String = "WorkingTitleText"
    Public Const ErrorTitleText As String = "ErrorTitleText"
    Public Const ErrorDetailText As String = "ErrorDetailText"
    Public Const SuccessTitleText As String = "SuccessTitleText"
    Public Const SuccessDetailText As String = "SuccessDetailText"
    Public Const Ii As String = "Ii"
    Public Const Il As String = "Il"
    Public Const Ik As String = "Ik"
    Public Const [In] As String = "In"
    Public Const Im As String = "Im"
    Public Const Ip As String = "Ip"
    Public Const Io As String = "Io"
    Public Const Ib As String = "Ib"
    Public Const HW As String = "HW"
End Class

''' <summary>
''' Hooks nothing: this build embeds no assembly to resolve.
''' </summary>
Friend NotInheritable Class AssemblyResolver
    Public Shared Sub xg()
    End Sub
End Class
