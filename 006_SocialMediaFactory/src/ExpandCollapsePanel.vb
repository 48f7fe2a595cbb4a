''' <summary>
''' Exposes the library's ExpandCollapsePanel under this project's namespace, adding no members.
''' </summary>
Public Class ExpandCollapsePanel
    Inherits RenneLin.Panel.ExpandCollapsePanel
End Class
