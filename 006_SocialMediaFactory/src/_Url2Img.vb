''' <summary>
''' A web page's image: T_Url names the page, T_output the image file the image uploader adds.
''' </summary>
Public Class _Url2Img
    Inherits Form

    Friend WithEvents T_Url As New TextBox With {.Location = New Point(12, 12), .Width = 360}
    Friend WithEvents T_output As New TextBox With {.Location = New Point(12, 44), .Width = 360}
    Friend WithEvents B_OK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(220, 76)}
    Friend WithEvents B_Cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Point(300, 76)}

    Public Sub New()
        Text = "Web page to image"
        ClientSize = New Size(390, 112)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        Controls.AddRange({T_Url, T_output, B_OK, B_Cancel})
        CancelButton = B_Cancel
    End Sub

End Class
