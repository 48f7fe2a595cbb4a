''' <summary>
''' Exposes the library's ArrowComboBox under this project's namespace, adding no members.
''' </summary>
Public Class ArrowComboBox
    Inherits RenneLin.ComboBox.ArrowComboBox
End Class
