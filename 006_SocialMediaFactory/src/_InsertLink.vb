''' <summary>
''' Asks for a link's address and text. OK leaves the anchor's HTML in _Link.
''' </summary>
Public Class _InsertLink

    Public Property _Link As String

    Private Sub B_Insert_Click(sender As Object, e As EventArgs) Handles B_Insert.Click
        If String.IsNullOrWhiteSpace(T_Url.Text) Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Exit Sub
        End If
        Dim link = <a href=""></a>
        link.@href = T_Url.Text.Trim
        ' Without a text of its own the link shows its address.
        link.Value = If(String.IsNullOrWhiteSpace(T_Text.Text), T_Url.Text.Trim, T_Text.Text)
        _Link = link.ToString
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
