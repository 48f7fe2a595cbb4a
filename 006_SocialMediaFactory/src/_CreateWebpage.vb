''' <summary>
''' Publishes the HTML the caller hands over (_TheStrObj) as a web page under a name the user types,
''' shows the page's address and its edit password, and keeps both in the history.
''' </summary>
Public Class _CreateWebpage

    Public Property _TheStrObj As String

    Private Async Sub B_Create_Click(sender As Object, e As EventArgs) Handles B_Create.Click
        If String.IsNullOrWhiteSpace(T_PageName.Text) OrElse String.IsNullOrEmpty(_TheStrObj) Then
            StatusLabel.Text = "Type a page name."
            Exit Sub
        End If
        StatusLabel.Text = "Creating..."
        B_Create.Enabled = False
        Dim page = Await fendaZa.CreateNewPage.PUT_CreateNewPage(_TheStrObj, fendaZa.CreateNewPage.SentType.TXT, T_PageName.Text)
        B_Create.Enabled = True
        If page Is Nothing OrElse String.IsNullOrEmpty(page.pageurl) Then
            StatusLabel.Text = If(page Is Nothing, "Failed.", If(page.error_msg, page.message))
            Exit Sub
        End If
        T_Link.Text = page.pageurl
        T_Pass.Text = page.pass
        ' The page editor lists the Webpage rows of the history, with the password that edits each.
        Await InsertToHistory.InsertToHistoryDB(TheHistory.Output_Type.Webpage, page.pass, page.pageurl, Nothing)
        StatusLabel.Text = "Page created."
    End Sub

End Class
