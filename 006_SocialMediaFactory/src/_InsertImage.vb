''' <summary>
''' Asks for an image's address and its alternative text. OK leaves the img element's HTML in _Link.
''' </summary>
Public Class _InsertImage
    Inherits _InsertLink

    Public Sub New()
        L_Url.Text = "Image address:"
        L_Text.Text = "Alt text:"
        Name = "_InsertImage"
        Text = "Insert Image"
    End Sub

    Protected Overrides Function MakeHtml(address As String, text As String) As String
        Dim image = <img src="" alt=""/>
        image.@src = address
        image.@alt = text
        Return image.ToString
    End Function

End Class
