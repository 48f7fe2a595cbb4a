''' <summary>
''' Exposes the library's FlatToggle under this project's namespace, adding no members.
''' </summary>
Public Class FlatToggle
    Inherits RenneLin.Toggle.FlatToggle
End Class
