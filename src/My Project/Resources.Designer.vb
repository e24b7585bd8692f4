Namespace My.Resources

    ''' <summary>
    ''' The images and icons of Resources.resx, each loaded once.
    ''' </summary>
    Friend Module Resources
        Friend ReadOnly Property ResourceManager As New Global.System.Resources.ResourceManager("___zalroto.Resources", GetType(Resources).Assembly)
        Friend ReadOnly Property about_back As Bitmap = ResourceManager.GetObject("about_back")
        Friend ReadOnly Property closecmdnormal As Bitmap = ResourceManager.GetObject("closecmdnormal")
        Friend ReadOnly Property closecmdover As Bitmap = ResourceManager.GetObject("closecmdover")
        Friend ReadOnly Property confixclose_n As Bitmap = ResourceManager.GetObject("confixclose_n")
        Friend ReadOnly Property confixclose_o As Bitmap = ResourceManager.GetObject("confixclose_o")
        Friend ReadOnly Property icon_monitor_error As Bitmap = ResourceManager.GetObject("icon_monitor_error")
        Friend ReadOnly Property icon_monitor_refresh As Bitmap = ResourceManager.GetObject("icon_monitor_refresh")
        Friend ReadOnly Property info As Bitmap = ResourceManager.GetObject("info")
        Friend ReadOnly Property warning_32 As Bitmap = ResourceManager.GetObject("warning_32")
        Friend ReadOnly Property tray_ok As Icon = ResourceManager.GetObject("tray_ok")
        Friend ReadOnly Property tray_paused As Icon = ResourceManager.GetObject("tray_paused")
    End Module

End Namespace
