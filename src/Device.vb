Friend NotInheritable Class Device
End Class
