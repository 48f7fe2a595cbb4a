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
        _Link = MakeHtml(T_Url.Text.Trim, T_Text.Text)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Protected Overridable Function MakeHtml(address As String, text As String) As String
        Dim link = <a href=""></a>
        link.@href = address
        ' Without a text of its own the link shows its address.
        link.Value = If(String.IsNullOrWhiteSpace(text), address, text)
        Return link.ToString
    End Function

End Class
