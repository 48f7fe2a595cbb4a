''' <summary>
''' Exposes the library's FlatColoredTabControl under this project's namespace, adding no members.
''' </summary>
Public Class FlatColoredTabControl
    Inherits RenneLin.TabControl.FlatColoredTabControl
End Class
