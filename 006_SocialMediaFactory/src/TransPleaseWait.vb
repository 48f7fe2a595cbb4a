''' <summary>
''' Adds nothing to the theme transparent indicator; exposes it under this namespace.
''' </summary>
Public Class TransPleaseWait
    Inherits RenneLin.Indicator.TransparentIndicator
End Class
