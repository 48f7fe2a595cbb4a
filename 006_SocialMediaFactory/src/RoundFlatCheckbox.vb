''' <summary>
''' Exposes the library's RoundFlatCheckbox under this project's namespace, adding no members.
''' </summary>
Public Class RoundFlatCheckbox
    Inherits RenneLin.CheckBox.RoundFlatCheckbox
End Class
