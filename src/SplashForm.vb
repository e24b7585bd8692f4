Friend NotInheritable Class SplashForm
End Class
