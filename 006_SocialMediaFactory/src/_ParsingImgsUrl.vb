''' <summary>
''' Reads a web page and lists the images it shows (img src) and links to (a href to an image);
''' the image uploader takes the ticked ones (column 0 ticked, column 1 the image's address).
''' </summary>
Public Class _ParsingImgsUrl
    Inherits Form

    Friend WithEvents T_Url As New TextBox With {.Location = New Point(12, 12), .Width = 420}
    Friend WithEvents B_Parse As New Button With {.Text = "Parse", .Location = New Point(440, 10)}
    Friend WithEvents DataGridView1 As New DataGridView With {.Location = New Point(12, 44), .Size = New Size(504, 240), .AllowUserToAddRows = False, .RowHeadersVisible = False}
    Friend WithEvents B_OK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(360, 292)}
    Friend WithEvents B_Cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Location = New Point(440, 292)}

    Public Sub New()
        Text = "Images of a web page"
        ClientSize = New Size(528, 326)
        StartPosition = FormStartPosition.CenterParent
        DataGridView1.Columns.Add(New DataGridViewCheckBoxColumn With {.Name = "Col_CB", .HeaderText = "", .Width = 30})
        DataGridView1.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Col_Url", .HeaderText = "Image", .Width = 450})
        Controls.AddRange({T_Url, B_Parse, DataGridView1, B_OK, B_Cancel})
        CancelButton = B_Cancel
    End Sub

    Private Async Sub B_Parse_Click(sender As Object, e As EventArgs) Handles B_Parse.Click
        DataGridView1.Rows.Clear()
        Dim PageUrl As String = T_Url.Text.Trim
        If String.IsNullOrEmpty(PageUrl) Then Exit Sub
        Try
            Dim Html As String
            Using client As New Net.Http.HttpClient()
                Html = Await client.GetStringAsync(PageUrl)
            End Using
            For Each ImgUrl As String In ImageAddresses(Html, New Uri(PageUrl))
                DataGridView1.Rows.Add(True, ImgUrl)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The absolute addresses of the page's img src and of its links to image files, each once.
    ''' </summary>
    Friend Shared Function ImageAddresses(Html As String, BaseUri As Uri) As List(Of String)
        Dim doc As New HtmlAgilityPack.HtmlDocument
        doc.LoadHtml(Html)
        Dim found As New List(Of String)
        Dim nodes = doc.DocumentNode.SelectNodes("//img[@src]|//a[@href]")
        If nodes Is Nothing Then Return found
        For Each n In nodes
            Dim value As String = If(n.Name = "img", n.GetAttributeValue("src", ""), n.GetAttributeValue("href", ""))
            Dim abs As Uri = Nothing
            If Not Uri.TryCreate(BaseUri, HtmlAgilityPack.HtmlEntity.DeEntitize(value), abs) Then Continue For
            If n.Name = "a" AndAlso Not FuncCore.ListOfImgExt.Contains(IO.Path.GetExtension(abs.AbsolutePath).ToLowerInvariant()) Then Continue For
            If Not found.Contains(abs.AbsoluteUri) Then found.Add(abs.AbsoluteUri)
        Next
        Return found
    End Function

End Class
