''' <summary>
''' Asks for an image's address and its alternative text. OK leaves the img element's HTML in _Link.
''' </summary>
Public Class _InsertImage

    Public Property _Link As String

    Private Sub B_Insert_Click(sender As Object, e As EventArgs) Handles B_Insert.Click
        If String.IsNullOrWhiteSpace(T_Url.Text) Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Exit Sub
        End If
        Dim image = <img src="" alt=""/>
        image.@src = T_Url.Text.Trim
        image.@alt = T_Text.Text
        _Link = image.ToString
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
