Imports PasteeeSDK

' Runs the paste bin client's jobs against the stand-in (http_proxy/https_proxy set by test.sh).
<TestFixture>
Public Class PClientTests

    ''' <summary>A user key from the service, for a user of its own.</summary>
    Private Shared Async Function NewKey() As Task(Of String)
        Using c As New HttpClient
            Dim form As New FormUrlEncodedContent(New Dictionary(Of String, String) From {{"username", "u" & Guid.NewGuid().ToString("N")}, {"password", "pw"}})
            Dim r = Await c.PostAsync("https://api.paste.ee/v1/users/authenticate", form)
            Return CStr(Newtonsoft.Json.Linq.JObject.Parse(Await r.Content.ReadAsStringAsync())("key"))
        End Using
    End Function

    Private Shared Async Function TwoPastes(client As PClient) As Task(Of String())
        Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
        IO.File.WriteAllText(file, "from a file")
        Dim a = Await client.SubmitNewPaste("first paste", PClient.SentType.string, Nothing)
        Dim b = Await client.SubmitNewPaste(file, PClient.SentType.file, Nothing)
        IO.File.Delete(file)
        Return {a.id, b.id}
    End Function

    <Test>
    Public Async Function SubmitNewPaste_TextAndFile() As Task
        Dim client As New PClient(Await NewKey())
        Dim plain = Await client.SubmitNewPaste("hello paste", PClient.SentType.string, Nothing)
        Dim ms As New MemoryStream(Text.Encoding.UTF8.GetBytes("stream body"))
        Dim fromStream = Await client.SubmitNewPaste(ms, PClient.SentType.memorystream, "s.txt")
        Assert.IsTrue(plain.success)
        Assert.IsTrue(fromStream.success)
        Assert.AreNotEqual(plain.id, fromStream.id)
        StringAssert.EndsWith("/p/" & plain.id, plain.link)
    End Function

    <Test>
    Public Async Function ListPastes_PagesThroughBoth() As Task
        Dim client As New PClient(Await NewKey())
        Dim ids = Await TwoPastes(client)
        Dim all = Await client.ListPastes()
        Dim second = Await client.ListPastes(2, 1)
        Assert.AreEqual(2, all.total)
        CollectionAssert.AreEquivalent(ids, all.data.Select(Function(p) p.id))
        Assert.AreEqual(1, second.data.Count)
        Assert.AreEqual(2, second.current_page)
    End Function

    <Test>
    Public Async Function DownloadPaste_AsStreamAndFile() As Task
        Dim client As New PClient(Await NewKey())
        Dim ids = Await TwoPastes(client)
        Using s = Await client.DownloadPasteAsStream(ids(0))
            Assert.AreEqual("first paste", New StreamReader(s).ReadToEnd())
        End Using
        Dim dir = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Await client.DownloadPaste(ids(1), dir, "got.txt")
        Assert.AreEqual("from a file", IO.File.ReadAllText(Path.Combine(dir, "got.txt")))
        Directory.Delete(dir, True)
        Dim ex = Assert.ThrowsAsync(Of PasteeeException)(Function() client.DownloadPasteAsStream("nope"))
        Assert.AreEqual("Paste not found.", ex.Message)
    End Function

    <Test>
    Public Async Function DeletePaste_RemovesOneAndRefusesTwice() As Task
        Dim client As New PClient(Await NewKey())
        Dim ids = Await TwoPastes(client)
        Dim deleted = Await client.DeletePaste(ids(0))
        Assert.IsTrue(deleted.success)
        CollectionAssert.AreEqual({ids(1)}, (Await client.ListPastes()).data.Select(Function(p) p.id))
        Dim ex = Assert.ThrowsAsync(Of PasteeeException)(Function() client.DeletePaste(ids(0)))
        Assert.AreEqual("404", ex.ErrorCode)
    End Function

    <Test>
    Public Async Function UserInfo_AndSyntaxes() As Task
        Dim client As New PClient(Await NewKey())
        Dim user = Await client.UserInfo()
        StringAssert.StartsWith("u", user.username)
        Dim syntaxes = Await client.GetSyntaxesList()
        Assert.Greater(syntaxes.syntaxes.Count, 1)
        CollectionAssert.Contains(syntaxes.syntaxes.Select(Function(s) s.short).ToList(), "text")
    End Function

    <Test>
    Public Async Function BadToken_ThrowsTheServiceMessage_AndSubmitGivesNothing() As Task
        Dim client As New PClient("not-a-key")
        Dim ex = Assert.ThrowsAsync(Of PasteeeException)(Function() client.UserInfo())
        Assert.AreEqual("Invalid API key.", ex.Message)
        Assert.AreEqual("401", ex.ErrorCode)
        Assert.IsNull(Await client.SubmitNewPaste("x", PClient.SentType.string, Nothing))
    End Function
End Class
