''' <summary>
''' Exposes the library's BorderPanel under this project's namespace, adding no members.
''' </summary>
Public Class BorderPanel
    Inherits RenneLin.Panel.BorderPanel
End Class
