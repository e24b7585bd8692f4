Friend NotInheritable Class MonitorStatus
End Class
