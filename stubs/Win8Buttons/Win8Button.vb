' STAND-IN for the third-party Win8Buttons library, which no package registry serves: a flat button in
' the Windows 8 style, with only what the program uses (Text, colours, Click from Button).
Public Class Win8Button
    Inherits Button

    Public Sub New()
        FlatStyle = FlatStyle.Flat
        FlatAppearance.BorderSize = 0
        BackColor = Color.FromArgb(0, 122, 204)
        ForeColor = Color.White
    End Sub

End Class
