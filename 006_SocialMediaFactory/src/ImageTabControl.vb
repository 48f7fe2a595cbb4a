''' <summary>
''' Exposes the library's ImageTabControl under this project's namespace, adding no members.
''' </summary>
Public Class ImageTabControl
    Inherits RenneLin.TabControl.ImageTabControl
End Class
