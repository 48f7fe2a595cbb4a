''' <summary>
''' One line of the add-URLs dialog: the short file name, with the whole address under it.
''' </summary>
Public Class UrlComponent
    Inherits UserControl

    Private ReadOnly _name As New Label With {.Dock = DockStyle.Top, .Height = 18, .AutoEllipsis = True, .Font = New Font("Segoe UI", 9.0!, FontStyle.Bold), .ForeColor = Color.FromArgb(0, 97, 213)}
    Private ReadOnly _url As New Label With {.Dock = DockStyle.Fill, .AutoEllipsis = True, .Font = New Font("Segoe UI", 8.25!), .ForeColor = Color.FromArgb(124, 133, 142)}

    Public Sub New()
        BackColor = Color.White
        Size = New Size(300, 38)
        Margin = New Padding(2)
        Controls.Add(_url)
        Controls.Add(_name)
    End Sub

    Public Property TheFileName As String
        Get
            Return _name.Text
        End Get
        Set(value As String)
            _name.Text = value
        End Set
    End Property

    Public Property TheFileUrl As String
        Get
            Return _url.Text
        End Get
        Set(value As String)
            _url.Text = value
        End Set
    End Property
End Class
