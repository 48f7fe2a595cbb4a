''' <summary>
''' Shows the page's HTML (TheHTMLCodePath holds the HTML itself) in a browser and saves what it
''' shows as a JPG image. Under Mono the browser has no engine and the image comes out blank.
''' </summary>
Public Class _html2imag

    Public Property TheHTMLCodePath As String

    Private Sub _html2imag_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WebBrowser1.DocumentText = TheHTMLCodePath
    End Sub

    Private Sub B_Save_Click(sender As Object, e As EventArgs) Handles B_Save.Click
        Using dialog As New SaveFileDialog With {.Filter = "JPG Files|*.jpg", .DefaultExt = ".jpg", .AddExtension = True}
            If dialog.ShowDialog <> DialogResult.OK Then Exit Sub
            Using image As New Bitmap(WebBrowser1.Width, WebBrowser1.Height)
                WebBrowser1.DrawToBitmap(image, New Rectangle(Point.Empty, image.Size))
                image.Save(dialog.FileName, Imaging.ImageFormat.Jpeg)
            End Using
        End Using
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
