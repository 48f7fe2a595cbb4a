' Runs 012's page calls through the stand-in web services (proxy variables exported, see test.sh).
Imports fendaZa

<TestFixture>
Public Class PageTests

    Private Shared Function NewName() As String
        Return "page" & Guid.NewGuid().ToString("N").Substring(0, 10)
    End Function

    Private Shared Function ReadBack(nameOrUrl As String) As String
        Dim target = Path.GetTempFileName()
        GetPageAs.GET_PageContent(nameOrUrl, target).Wait()
        Return File.ReadAllText(target)
    End Function

    Private Shared Function CreateText(name As String, html As String) As JSON.JSON_CreateNewPage
        Return CreateNewPage.PUT_CreateNewPage(html, CreateNewPage.SentType.TXT, name).Result
    End Function

    <Test>
    Public Sub CreatePages_TextAndFile_ReadOneBack()
        Dim source = Path.GetTempFileName()
        File.WriteAllText(source, "<p>from a file</p>")
        Dim first = CreateText(NewName(), "  <p>first</p>  ")
        Dim second = CreateNewPage.PUT_CreateNewPage(source, CreateNewPage.SentType.file, NewName()).Result
        Assert.AreEqual("true", first.status, first.error_type)
        Assert.AreEqual("true", second.status)
        Assert.AreNotEqual(first.pageurl, second.pageurl)
        Assert.IsNotEmpty(first.pass)
        Assert.AreEqual("<p>first</p>", ReadBack(first.pageurl))
        Assert.AreEqual("<p>from a file</p>", ReadBack(second.pageurl))

        Dim again = CreateText(New Uri(first.pageurl).AbsolutePath.Trim("/"c), "<p>again</p>")
        Assert.AreEqual("false", again.status)
        StringAssert.Contains("already exists", again.error_msg)
    End Sub

    <Test>
    Public Sub ReplaceAndAppend_WithThePagePassword()
        Dim page = CreateText(NewName(), "<p>old</p>")
        Dim replaced = ReplacePage.PUT_ReplacePage(page.pageurl, "<p>new</p>", ReplacePage.SentType.TXT, page.pass).Result
        Assert.AreEqual("true", replaced.status)
        Dim appended = AppendPage.PUT_AppendPage(page.pageurl, Text.Encoding.UTF8.GetBytes("<p>more</p>"), AppendPage.SentType.Byte, page.pass).Result
        Assert.AreEqual("true", appended.status)
        Assert.AreEqual("<p>new</p><p>more</p>", ReadBack(page.pageurl))

        Dim wrong = Assert.Throws(Of AggregateException)(Sub() ReplacePage.PUT_ReplacePage(page.pageurl, "<p>x</p>", ReplacePage.SentType.TXT, "wrong").Wait())
        Assert.IsInstanceOf(Of Net.Http.HttpRequestException)(wrong.InnerException)
        Assert.AreEqual("<p>new</p><p>more</p>", ReadBack(page.pageurl))
    End Sub

    <Test>
    Public Sub DeletePages_ByNameAndByUrl_WrongPasswordRefused()
        Dim byName = NewName()
        Dim first = CreateText(byName, "<p>one</p>")
        Dim second = CreateText(NewName(), "<p>two</p>")

        Dim refused = DeletePage.POST_DeletePage(byName, "wrong").Result
        Assert.AreEqual("false", refused.status)
        Assert.AreEqual("wrong password", refused.error_msg)
        Assert.Throws(Of AggregateException)(Sub() DeletePage.DELETE_DeletePage(second.pageurl, "wrong").Wait())

        Assert.AreEqual("true", DeletePage.POST_DeletePage(byName, first.pass).Result.status)
        Assert.AreEqual("true", DeletePage.DELETE_DeletePage(second.pageurl, second.pass).Result.status)
        Assert.AreEqual("page not found", ReadBack(first.pageurl))
        Assert.AreEqual("page not found", ReadBack(second.pageurl))
    End Sub

    <Test>
    Public Sub BritetroClient_UploadsFilesAndAnswersTheirLinks()
        Dim links As New List(Of String)
        For Each body In {"<p>a</p>", "<p>b</p>"}
            Dim source = Path.GetTempFileName()
            File.WriteAllText(source, body)
            Using client As New britetroClient
                links.Add(client.Upload_anonymousfiles(source, NewName()))
                Assert.IsFalse(client.IsBusy)
            End Using
            Using web As New Net.WebClient()
                Assert.AreEqual(body, web.DownloadString(links.Last()))
            End Using
        Next
        Assert.AreNotEqual(links(0), links(1))
        Assert.IsNull(New britetroClient().Upload_anonymousfiles(Path.GetTempFileName(), ""))
    End Sub

End Class
