''' <summary>
''' Exposes the library's ColoredContextMenuStrip under this project's namespace, adding no members.
''' </summary>
Public Class ColoredContextMenuStrip
    Inherits RenneLin.ContextMenuStrip.ColoredContextMenuStrip
End Class
