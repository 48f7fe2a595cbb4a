' Runs the Dropbox client's jobs against the stand-in (http_proxy/https_proxy set by test.sh).
<TestFixture>
Public Class DClientTests

    Private Const AppKey = "smfKey", Secret = "smfSecret", Redirect = "https://localhost/AuthDone"

    ''' <summary>The code the authorize page hands to the redirect address once the user allows the app.</summary>
    Private Shared Async Function NewCode() As Task(Of String)
        Using c As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False})
            Dim r = Await c.GetAsync("https://www.dropbox.com/oauth2/authorize?response_type=code&client_id=" & AppKey & "&redirect_uri=" & Uri.EscapeDataString(Redirect))
            Return Web.HttpUtility.ParseQueryString(r.Headers.Location.Query)("code")
        End Using
    End Function

    ''' <summary>A client on a new, empty account holding a.txt and b.txt, uploaded as 006 does.</summary>
    Private Shared Async Function NewAccount() As Task(Of DClient)
        Dim token = Await GeToken.from_code(Await NewCode(), AppKey, Secret, Redirect)
        Dim dbx As New DClient(token.access_token, DClient.DestinationType.Dropbox)
        Assert.IsTrue(Await dbx.Upload2Me(New MemoryStream(Text.Encoding.UTF8.GetBytes("first")), "a.txt", Nothing, CancellationToken.None))
        Assert.IsTrue(Await dbx.Upload2Me(New MemoryStream(Text.Encoding.UTF8.GetBytes("second!")), "b.txt", Nothing, CancellationToken.None))
        Return dbx
    End Function

    <Test>
    Public Async Function FromCode_GivesAToken_OnceForEachMixedCaseCode() As Task
        Dim code = Await NewCode()
        Dim token = Await GeToken.from_code(code, AppKey, Secret, Redirect)
        StringAssert.StartsWith("dropbox-", token.access_token)
        Assert.AreEqual(token.account_id, CStr(token.JSON("account_id")))
        Assert.ThrowsAsync(Of HttpRequestException)(Function() GeToken.from_code(code, AppKey, Secret, Redirect))
    End Function

    <Test>
    Public Async Function General_ReadsAccountAndSpace_AndRefusesARevokedToken() As Task
        Dim dbx = Await NewAccount()
        Dim info = Await dbx.General.users_get_current_account()
        StringAssert.StartsWith("dbid:", info.account_id)
        Assert.AreEqual("basic", info.account_type.Plan)
        Dim space = Await dbx.General.users_get_space_usage()
        Assert.AreEqual(12L, space.used)
        Assert.IsTrue(Await dbx.General.tokens_revoke())
        Dim ex = Assert.ThrowsAsync(Of DropboxException)(Function() dbx.General.users_get_space_usage())
        Assert.AreEqual("invalid_access_token", ex.ErrorCode)
    End Function

    <Test>
    Public Async Function Upload_ReportsAndRenamesATakenName() As Task
        Dim dbx = Await NewAccount()
        Dim reports As New List(Of ReportStatus)
        Dim progress As New SyncProgress(reports)
        Dim meta = Await dbx.File.Upload(New MemoryStream({1, 2, 3}), "docs/a.txt", progress)
        Assert.AreEqual("/docs/a.txt", meta.path_display)
        Dim again = Await dbx.File.Upload(New MemoryStream({4}), "/docs/a.txt")
        Assert.AreEqual("a (1).txt", again.name)
        Assert.AreEqual(1L, again.size)
        Assert.AreEqual("100", reports.Last().ProgressPercentage)
        Assert.IsTrue(reports.Last().Finished)
    End Function

    <Test>
    Public Async Function List_PagesWithACursor_AndRefusesAnUnknownCursor() As Task
        Dim dbx = Await NewAccount()
        Await dbx.Folder.CreateFolder("c")
        Dim first = Await dbx.List.ListFolderContentsProgress("/", False, limit:=2)
        Assert.IsTrue(first.has_more)
        Dim rest = Await dbx.List.ListFolderContinue(first.cursor)
        Assert.IsFalse(rest.has_more)
        CollectionAssert.AreEqual({"a.txt", "b.txt", "c"}, first.entries.Concat(rest.entries).Select(Function(e) e.name))
        Assert.AreEqual("folder", rest.entries(0).tag)
        Dim ex = Assert.ThrowsAsync(Of DropboxException)(Function() dbx.List.ListFolderContinue("nonsense"))
        Assert.AreEqual("400", ex.ErrorCode)
        StringAssert.Contains("cursor", ex.Message)
    End Function

    <Test>
    Public Async Function Download_GivesTheBytes_AndNamesAMissingPath() As Task
        Dim dbx = Await NewAccount()
        Using s = Await dbx.File.Download("b.txt"), r As New StreamReader(s)
            Assert.AreEqual("second!", r.ReadToEnd())
        End Using
        Dim ex = Assert.ThrowsAsync(Of DropboxException)(Function() dbx.File.Download("/none.txt"))
        Assert.AreEqual("path", ex.ErrorCode)
        StringAssert.StartsWith("path/not_found", ex.Message)
    End Function

    <Test>
    Public Async Function Folder_CreatesMovesDeletes_AndRefusesATakenName() As Task
        Dim dbx = Await NewAccount()
        Dim made = Await dbx.Folder.CreateFolder("/x/y")
        Assert.AreEqual("/x/y", made.path_display)
        Await dbx.File.Upload(New MemoryStream({9}), "/x/y/z.bin")
        Dim ex = Assert.ThrowsAsync(Of DropboxException)(Function() dbx.Folder.CreateFolder("X"))
        StringAssert.StartsWith("path/conflict/folder", ex.Message)
        Dim moved = Await dbx.Folder.Move("/x", "/w")
        Assert.AreEqual("/w", moved.path_display)
        Assert.AreEqual(1, (Await dbx.File.Download("/w/y/z.bin")).Length)
        Await dbx.Folder.Delete("/w")
        Dim listing = Await dbx.List.ListFolderContentsProgress("", True)
        CollectionAssert.AreEqual({"a.txt", "b.txt"}, listing.entries.Select(Function(e) e.name))
        StringAssert.StartsWith("from_lookup/not_found", Assert.ThrowsAsync(Of DropboxException)(Function() dbx.Folder.Move("/x", "/v")).Message)
    End Function

    <Test>
    Public Async Function PublicUrls_LinkServesTheFile_Once() As Task
        Dim dbx = Await NewAccount()
        Dim link = Await dbx.PublicUrls.CreateSharedLink("/a.txt")
        Using c As New HttpClient
            Assert.AreEqual("first", Await c.GetStringAsync(link.url))
        End Using
        StringAssert.StartsWith("shared_link_already_exists", Assert.ThrowsAsync(Of DropboxException)(Function() dbx.PublicUrls.CreateSharedLink("a.txt")).Message)
    End Function

    <Test>
    Public Sub CheckPath_MakesServicePaths()
        Dim f As New dropboxSDK.File("t", dropboxSDK.File.DestinationType.path)
        Assert.AreEqual("", f.CheckPath("/"))
        Assert.AreEqual("/a/b", f.CheckPath("a\b/"))
        Assert.AreEqual("id:abc", f.CheckPath("id:abc"))
    End Sub

    <Test>
    Public Sub AsQueryString_EncodesAndDropsEmptyValues()
        Dim q = DBXutilities.AsQueryString(New Dictionary(Of String, String) From {{"code", "Ab C"}, {"state", ""}, {"redirect_uri", "https://h/x"}})
        Assert.AreEqual("?code=Ab+C&redirect_uri=https%3A%2F%2Fh%2Fx", q)
    End Sub

    ''' <summary>Collects reports as they come, without a synchronization context.</summary>
    Private Class SyncProgress
        Implements IProgress(Of ReportStatus)
        Private ReadOnly Items As List(Of ReportStatus)
        Sub New(items As List(Of ReportStatus))
            Me.Items = items
        End Sub
        Public Sub Report(value As ReportStatus) Implements IProgress(Of ReportStatus).Report
            Items.Add(value)
        End Sub
    End Class
End Class
