Imports MediafireSDK
Imports MediafireSDK.FMutilities

' Runs the MediaFire client's jobs against the stand-in (http_proxy/https_proxy set by test.sh).
<TestFixture>
Public Class MClientTests

    ''' <summary>
    ''' A session token for a new account, asked of the service directly: the client's own
    ''' GetToken reads its names from a hidden string table.
    ''' </summary>
    Private Shared Async Function NewSession() As Task(Of String)
        Using c As New HttpClient
            Dim r = Await c.GetAsync("https://www.mediafire.com/api/1.5/user/get_session_token.php?email=u" & Guid.NewGuid().ToString("N") & "%40example.com&password=pw&application_id=42&response_format=json")
            Return CStr(Newtonsoft.Json.Linq.JObject.Parse(Await r.Content.ReadAsStringAsync()).SelectToken("response.session_token"))
        End Using
    End Function

    Private Shared Function Bytes(content As String) As Stream
        Return New MemoryStream(System.Text.Encoding.UTF8.GetBytes(content))
    End Function

    ''' <summary>A client as the program makes it, with report.txt and notes.txt uploaded to the root.</summary>
    Private Shared Async Function NewClient() As Task(Of MClient)
        Dim client As New FClient(Await NewSession())
        Assert.IsTrue(Await client.Upload2Me(Bytes("report body"), "report.txt", Nothing, CancellationToken.None))
        Assert.IsTrue(Await client.Upload2Me(Bytes("notes"), "notes.txt", Nothing, CancellationToken.None))
        Return client
    End Function

    Private Shared Async Function RootFiles(client As MClient) As Task(Of List(Of String))
        Dim list = Await client.GetPublicFilesInFolderAsync("myfiles", FoldersOrFilesEnum.files, OrderByEnum.name)
        Return list.response.folder_content.files.Select(Function(f) f.name).ToList()
    End Function

    Private Shared Async Function KeyOf(client As MClient, name As String) As Task(Of String)
        Dim list = Await client.GetPublicFilesInFolderAsync("myfiles", FoldersOrFilesEnum.files)
        Return list.response.folder_content.files.Single(Function(f) f.name = name).FileID
    End Function

    <Test>
    Public Async Function SessionRenew_GivesATokenThatWorks() As Task
        Dim client As New FClient(Await NewSession())
        Dim renewed = Await client.session_renew_token(client.authToken)
        Assert.AreNotEqual(client.authToken, renewed.response.session_token)
        StringAssert.EndsWith("@example.com", (Await New MClient(renewed.response.session_token).GetInfo()).response.user_info.email)
        Dim ex = Assert.ThrowsAsync(Of MediafireException)(Function() client.session_renew_token("mediafire-expired"))
        Assert.AreEqual("The supplied Session Token is expired or invalid", ex.Message)
    End Function

    <Test>
    Public Async Function UserInfoAndQuota_CountTheUploads() As Task
        Dim client = Await NewClient()
        StringAssert.EndsWith("@example.com", (Await client.GetInfo()).response.user_info.email)
        Assert.AreEqual("16", (Await client.GetSpaceQuota()).response.storage_used)
        Assert.AreEqual("16", (Await client.GetStorageQoutaAsync()).response.storage_used)
    End Function

    <Test>
    Public Async Function CreateNewFolder_NestsAndRefusesAnUnknownParent() As Task
        Dim client = Await NewClient()
        Dim docs = Await client.createNewFolder("", "docs")
        Dim inner = Await client.createNewFolder(docs.response.FolderID, "inner")
        Assert.AreEqual(docs.response.FolderID, inner.response.ParentID)
        Assert.AreEqual("1", (Await client.GetFolderMetadata(docs.response.FolderID)).response.folder_info.folder_count)
        Dim ex = Assert.ThrowsAsync(Of MediafireException)(Function() client.createNewFolder("nosuchfolder", "x"))
        Assert.AreEqual("Unknown or Invalid FolderKey", ex.Message)
        Assert.AreEqual("404", ex.ErrorCode)
    End Function

    <Test>
    Public Async Function Upload2Me_StoresBoth_KeepsADuplicate_AndRefusesABadSession() As Task
        Dim client = Await NewClient()
        Assert.IsTrue(Await client.Upload2Me(Bytes("again"), "notes.txt", Nothing, CancellationToken.None))
        CollectionAssert.AreEqual({"notes(1).txt", "notes.txt", "report.txt"}, Await RootFiles(client))
        Assert.IsFalse(Await New FClient("mediafire-expired").Upload2Me(Bytes("x"), "x.txt", Nothing, CancellationToken.None))
    End Function

    <Test>
    Public Async Function ListFolder_PagesFilesAndFolders() As Task
        Dim client = Await NewClient()
        Await client.createNewFolder("", "docs")
        Dim page2 = Await client.GetPublicFilesInFolderAsync("myfiles", FoldersOrFilesEnum.files, OrderByEnum.name, OrderDirectionEnum.desc, 2, 1)
        Assert.AreEqual("notes.txt", page2.response.folder_content.files.Single().name)
        Assert.AreEqual("no", page2.response.folder_content.more_chunks)
        Dim folders = Await client.GetPublicFilesInFolderAsync("myfiles", FoldersOrFilesEnum.folders)
        Assert.AreEqual("docs", folders.response.folder_content.folders.Single().name)
        Assert.AreEqual(0, (Await client.GetPrivateFilesInFolderAsync("myfiles", FoldersOrFilesEnum.files)).response.folder_content.files.Count)
    End Function

    <Test>
    Public Async Function SearchAsync_FindsFilesAndFolders() As Task
        Dim client = Await NewClient()
        Dim reports = Await client.createNewFolder("", "reports")
        Dim found = Await client.SearchAsync("report", Nothing)
        CollectionAssert.AreEquivalent({"report.txt", "reports"}, found.response.SearchResultsList.Select(Function(r) r.Name))
        Assert.AreEqual(FileOrFolderEnum.folder, found.response.SearchResultsList.Single(Function(r) r.Name = "reports").type)
        Assert.AreEqual(0, (Await client.SearchAsyncS("report", reports.response.FolderID, Nothing)).response.SearchResultsList.Count)
    End Function

    <Test>
    Public Async Function FileInfoAndLinks_ServeTheFile() As Task
        Dim client = Await NewClient()
        Dim key = Await KeyOf(client, "report.txt")
        Dim info = Await client.GetFileMetadata(key)
        Assert.AreEqual("report.txt", info.response.file_info.name)
        Assert.AreEqual("11", info.response.file_info.size)
        Dim links = Await client.GetFileLinks(key)
        Using http As New HttpClient
            Assert.AreEqual("report body", Await http.GetStringAsync(links.response.links.Single().direct_download))
        End Using
        Dim ex = Assert.ThrowsAsync(Of MediafireException)(Function() client.GetFileLinks("nosuchfile"))
        Assert.AreEqual("Unknown or Invalid QuickKey", ex.Message)
    End Function

    <Test>
    Public Async Function Copy_FilesAndFolders() As Task
        Dim client = Await NewClient()
        Dim docs = (Await client.createNewFolder("", "docs")).response.FolderID
        Dim copied = Await client.File_CopyMultiple({Await KeyOf(client, "report.txt"), Await KeyOf(client, "notes.txt")}, docs)
        Assert.AreEqual(0, copied.response.FilesFailedToCopy)
        Dim docsCopy = Await client.CopyFolder(docs, "docs", "")
        Dim inCopy = Await client.GetPublicFilesInFolderAsync(docsCopy.response.NewFolderID, FoldersOrFilesEnum.files, OrderByEnum.name)
        CollectionAssert.AreEqual({"notes.txt", "report.txt"}, inCopy.response.folder_content.files.Select(Function(f) f.name))
        Assert.AreEqual(2, (Await RootFiles(client)).Count)
    End Function

    <Test>
    Public Async Function Move_FilesAndFolders_NotIntoItself() As Task
        Dim client = Await NewClient()
        Dim docs = (Await client.createNewFolder("", "docs")).response.FolderID
        Dim old = (Await client.createNewFolder("", "old")).response.FolderID
        Await client.File_Move(Await KeyOf(client, "notes.txt"), docs)
        CollectionAssert.AreEqual({"report.txt"}, Await RootFiles(client))
        Await client.Folder_Move(old, docs)
        Assert.AreEqual("old", (Await client.GetPublicFilesInFolderAsync(docs, FoldersOrFilesEnum.folders)).response.folder_content.folders.Single().name)
        Dim ex = Assert.ThrowsAsync(Of MediafireException)(Function() client.Folder_Move(CancellationToken.None, docs, old))
        Assert.AreEqual("400", ex.ErrorCode)
    End Function

    <Test>
    Public Async Function TrashAndRestore() As Task
        Dim client = Await NewClient()
        Dim docs = (Await client.createNewFolder("", "docs")).response.FolderID
        Dim old = (Await client.createNewFolder("", "old")).response.FolderID
        Await client.Folder_Trash(CancellationToken.None, docs, ActionOnDuplicateTypes.keep)
        Await client.TrashFile(Await KeyOf(client, "notes.txt"))
        Dim folders = Await client.GetPublicFilesInFolderAsync("myfiles", FoldersOrFilesEnum.folders)
        CollectionAssert.AreEqual({"old"}, folders.response.folder_content.folders.Select(Function(f) f.name))
        CollectionAssert.AreEqual({"notes.txt"}, (Await client.Trash_ListFilesAsync(CancellationToken.None, 1)).response.FilesList.Select(Function(f) f.name))
        Await client.Folder_RestoreFromTrash(CancellationToken.None, docs, "")
        Assert.AreEqual(2, (Await client.GetPublicFilesInFolderAsync("myfiles", FoldersOrFilesEnum.folders)).response.folder_content.folders.Count)
        Assert.ThrowsAsync(Of MediafireException)(Function() client.Folder_RestoreFromTrash(CancellationToken.None, old, ""))
    End Function

    <Test>
    Public Async Function Delete_FileAndPurgedTrash() As Task
        Dim client = Await NewClient()
        Dim notes = Await KeyOf(client, "notes.txt")
        Await client.DeleteFile(notes)
        CollectionAssert.AreEqual({"report.txt"}, Await RootFiles(client))
        Assert.ThrowsAsync(Of MediafireException)(Function() client.GetFileMetadata(notes))
        Dim docs = (Await client.createNewFolder("", "docs")).response.FolderID
        Await client.TrashFolder(docs)
        Await client.Folder_PurgeAllFromTrash()
        Assert.ThrowsAsync(Of MediafireException)(Function() client.Folder_RestoreFromTrash(CancellationToken.None, docs, ""))
    End Function

    <Test>
    Public Sub AsQueryString_DropsEmptyValues()
        Dim q = FMutilities.AsQueryString(New Dictionary(Of String, String) From {{"session_token", "a b"}, {"folder_key", Nothing}, {"chunk", "2"}})
        Assert.AreEqual("?session_token=a+b&chunk=2", q)
        Assert.AreEqual("", FMutilities.AsQueryString(New Dictionary(Of String, String) From {{"folder_key", ""}}))
    End Sub
End Class
