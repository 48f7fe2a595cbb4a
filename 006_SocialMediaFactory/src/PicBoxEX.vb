''' <summary>
''' Exposes the Cyotek ImageBox control under this project's namespace, adding no members.
''' </summary>
Public Class PicBoxEX
    Inherits Cyotek.Windows.Forms.ImageBox
End Class
