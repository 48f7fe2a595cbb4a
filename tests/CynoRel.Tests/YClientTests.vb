Imports CynoRel

' Runs the Yandex disk client's jobs against the stand-in (http_proxy/https_proxy set by test.sh).
<TestFixture>
Public Class YClientTests

    ''' <summary>A code as the verification page shows it after the user allows the application.</summary>
    Private Shared Async Function NewCode() As Task(Of String)
        Using c As New HttpClient
            Dim r = Await c.GetAsync("https://oauth.yandex.ru/authorize?response_type=code&client_id=" & SettingsYaReg.ID)
            Return Web.HttpUtility.ParseQueryString(r.RequestMessage.RequestUri.Query)("code")
        End Using
    End Function

    ''' <summary>A client on a new, empty disk holding folder "a" with one.txt and two.zip, uploaded as 006 does.</summary>
    Private Shared Async Function NewDisk() As Task(Of YClient)
        SettingsYaReg.ID = "smf-tests"
        Dim token = Await New GetToken().RequestOAuthTokenAsync(Await NewCode(), "device1", "tester")
        Dim client As New YClient(token.access_token, YClient.DestinationType.Yandex)
        Await client.NewFolder("a")
        Assert.IsTrue(Await client.Upload2Me(New MemoryStream(Text.Encoding.UTF8.GetBytes("one")), "a/one.txt", Nothing, CancellationToken.None))
        Assert.IsTrue(Await client.Upload2Me(New MemoryStream(Text.Encoding.UTF8.GetBytes("zipped two")), "a/two.zip", Nothing, CancellationToken.None))
        Return client
    End Function

    <Test>
    Public Async Function RequestOAuthToken_ExchangesACodeOnce() As Task
        SettingsYaReg.ID = "smf-tests"
        Dim code = Await NewCode()
        Dim token = Await New GetToken().RequestOAuthTokenAsync(code, "device1", "tester")
        StringAssert.StartsWith("yandex-", token.access_token)
        Assert.AreEqual("bearer", token.token_type)
        Assert.ThrowsAsync(Of HttpRequestException)(Function() New GetToken().RequestOAuthTokenAsync(code, "device1", "tester"))
    End Function

    <Test>
    Public Async Function NewFolder_NestsAndRefusesAMissingParent() As Task
        Dim client = Await NewDisk()
        Assert.IsTrue((Await client.NewFolder("a/b")).Success)
        Assert.IsTrue((Await client.NewFolder("c")).Success)
        Dim ex = Assert.ThrowsAsync(Of YandexException)(Function() client.NewFolder("x/y"))
        Assert.AreEqual("409", ex.ErrorCode)
        StringAssert.Contains("doesn't exists", ex.Message)
    End Function

    <Test>
    Public Async Function Upload2Me_SendsTheBytes_AndRefusesAMissingFolder() As Task
        Dim client = Await NewDisk()
        Assert.AreEqual(3L, (Await client.GetFileInfoAsync("a/one.txt", False, "S")).size)
        Assert.ThrowsAsync(Of YandexException)(Function() client.Upload2Me(New MemoryStream({1, 2}), "nofolder/x.bin", Nothing, CancellationToken.None))
    End Function

    <Test>
    Public Async Function FilesandFolders_ListsAPage() As Task
        Dim client = Await NewDisk()
        Await client.NewFolder("a/b")
        Dim all = Await client.FilesandFolders("a", 10, 0, False, "S", JSONyandex.ListSort.name)
        CollectionAssert.AreEqual({"b", "one.txt", "two.zip"}, all._embedded.items.Select(Function(i) i.name))
        Dim page = Await client.FilesandFolders("/a", 1, 1, False, "S", JSONyandex.ListSort.name)
        Assert.AreEqual(3, page._embedded.total)
        Assert.AreEqual("one.txt", page._embedded.items.Single().name)
    End Function

    <Test>
    Public Async Function GetFileInfo_ReadsMetadata_AndTheErrorDescription() As Task
        Dim client = Await NewDisk()
        Dim info = Await client.GetFileInfoAsync("a/two.zip", False, "S")
        Assert.AreEqual("disk:/a/two.zip", info.path)
        Assert.AreEqual("file", info.type)
        Assert.AreEqual(10L, info.size)
        Dim ex = Assert.ThrowsAsync(Of YandexException)(Function() client.GetFileInfoAsync("a/none.txt", False, "S"))
        Assert.AreEqual("Resource not found.", ex.Message)
    End Function

    <Test>
    Public Async Function Exists_TellsFilesAndFolders() As Task
        Dim client = Await NewDisk()
        Assert.IsTrue(Await client.Exists("a"))
        Assert.IsTrue(Await client.Exists("a/one.txt", False))
        Assert.IsFalse(Await client.Exists("a/none.txt", False))
        Assert.IsFalse(Await client.isExistsFileAsync("a/none.txt"))
    End Function

    <Test>
    Public Async Function CpResource_CopiesBesideTheOriginal() As Task
        Dim client = Await NewDisk()
        Assert.IsTrue((Await client.cpResource("disk:/a/one.txt", "copy.txt")).Success)
        Assert.IsTrue(Await client.Exists("a/copy.txt", False))
        Assert.IsTrue(Await client.Exists("a/one.txt", False))
        Assert.ThrowsAsync(Of YandexException)(Function() client.cpResource("disk:/a/none.txt", "copy2.txt"))
    End Function

    <Test>
    Public Async Function MvResource_MovesAndRefusesToOverwrite() As Task
        Dim client = Await NewDisk()
        Await client.NewFolder("a/b")
        Assert.IsTrue((Await client.mvResource("a/one.txt", "disk:/a/b/", "moved.txt", False, JSONyandex.Fields.name)).Success)
        Assert.IsTrue(Await client.Exists("a/b/moved.txt", False))
        Assert.IsFalse(Await client.Exists("a/one.txt", False))
        Dim ex = Assert.ThrowsAsync(Of YandexException)(Function() client.mvResource("a/two.zip", "disk:/a/b", "moved.txt", False, JSONyandex.Fields.name))
        Assert.AreEqual("409", ex.ErrorCode)
    End Function

    <Test>
    Public Async Function PublishResource_GivesAPublicUrl() As Task
        Dim client = Await NewDisk()
        Assert.IsTrue((Await client.PublishResource("a/one.txt")).Success)
        StringAssert.StartsWith("https://", (Await client.GetFileInfoAsync("a/one.txt", False, "S")).public_url)
        Assert.IsNull((Await client.GetFileInfoAsync("a/two.zip", False, "S")).public_url)
    End Function

    <Test>
    Public Async Function DownloadFile_SavesTheBytes() As Task
        Dim client = Await NewDisk()
        Dim dir = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Await client.DownloadFile("a/two.zip", dir)
        Assert.AreEqual("zipped two", File.ReadAllText(Path.Combine(dir, "two.zip")))
        Assert.ThrowsAsync(Of YandexException)(Function() client.DownloadFile("a/two.zip", dir))
        Directory.Delete(dir, True)
    End Function

    <Test>
    Public Async Function DeleteFile_RemovesOnceThenNotFound() As Task
        Dim client = Await NewDisk()
        Assert.IsTrue((Await client.deleteFile("a/one.txt", JSONyandex.Fields.name)).Success)
        Assert.IsFalse(Await client.Exists("a/one.txt", False))
        Assert.IsTrue(Await client.Exists("a/two.zip", False))
        Dim ex = Assert.ThrowsAsync(Of YandexException)(Function() client.deleteFile("a/one.txt", JSONyandex.Fields.name))
        Assert.AreEqual("404", ex.ErrorCode)
    End Function

    <Test>
    Public Sub BadToken_EndsInTheServiceDescription()
        Dim client As New YClient("not-a-token", YClient.DestinationType.Yandex)
        Dim ex = Assert.ThrowsAsync(Of YandexException)(Function() client.FilesandFolders("a", 10, 0, False, "S"))
        Assert.AreEqual("401", ex.ErrorCode)
        Assert.AreEqual("Unauthorized", ex.Message)
    End Sub

    <Test>
    Public Sub AsQueryString_StartsWithTheMarkOnlyWhenItHasPairs()
        Assert.AreEqual("?path=disk%3a%2fa+b&limit=2", YdXutilities.AsQueryString(New Dictionary(Of String, String) From {{"path", "disk:/a b"}, {"limit", "2"}}))
        Assert.AreEqual("", YdXutilities.AsQueryString(New Dictionary(Of String, String)))
        Assert.AreEqual("disk:/a/b", New YClient("t", YClient.DestinationType.Yandex).ToStr("/a/b"))
    End Sub
End Class
