' Runs the WebDAV client's jobs against the apache2 mod_dav server that stubs/WebDav/start.sh starts
' (WEBDAV_SERVER, WEBDAV_BASE, WEBDAV_USER, WEBDAV_PASS), and its share against the stand-in's multiup.org.
<TestFixture>
Public Class WClientTests

    Private Server, User, Pass As String
    Private Client As WClient
    ''' <summary>This test's own folder on the server, as a full address ending with "/".</summary>
    Private Folder As String
    ''' <summary>The same folder as a path under the server.</summary>
    Private FolderPath As String

    <SetUp>
    Public Async Function NewFolder() As Task
        Server = Environment.GetEnvironmentVariable("WEBDAV_SERVER")
        User = Environment.GetEnvironmentVariable("WEBDAV_USER")
        Pass = Environment.GetEnvironmentVariable("WEBDAV_PASS")
        If String.IsNullOrEmpty(Server) Then Assert.Ignore("No WebDAV server: source stubs/WebDav/start.sh first.")
        Dim base = Environment.GetEnvironmentVariable("WEBDAV_BASE")
        Client = New WClient(Server, base, User, Pass)
        Dim name = "t" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Assert.IsTrue(Await Client.CreateNewFolder(Client.GetRootPath(), name))
        Folder = Client.GetRootPath() & name & "/"
        FolderPath = base & name & "/"
    End Function

    Private Shared Function Bytes(content As String) As Stream
        Return New MemoryStream(Text.Encoding.UTF8.GetBytes(content))
    End Function

    ''' <summary>a.txt (by path) and b.txt (by stream) in the test's folder.</summary>
    Private Async Function TwoFiles() As Task
        Dim local = Path.GetTempFileName()
        File.WriteAllText(local, "first")
        Await Client.UploadFile(Folder, local, WClient.UploadTypes.file, "a.txt")
        Await Client.UploadFile(Folder, Bytes("second!"), WClient.UploadTypes.Stream, "b.txt")
    End Function

    Private Async Function Names(folderPath As String) As Task(Of IEnumerable(Of String))
        Return (Await Client.List(folderPath)).Select(Function(i) i.Name).OrderBy(Function(n) n, StringComparer.Ordinal).ToList()
    End Function

    <Test>
    Public Async Function List_NamesFilesAndFolders_AndFailsOnAMissingFolder() As Task
        Await TwoFiles()
        Assert.IsTrue(Await Client.CreateNewFolder(Folder, "sub"))
        Dim items = Await Client.List(FolderPath)
        CollectionAssert.AreEquivalent({"a.txt", "b.txt", "sub"}, items.Select(Function(i) i.Name))
        Dim a = items.Single(Function(i) i.Name = "a.txt")
        Assert.AreEqual(JSON.Item.FileOrDir.Single, a.SingleOrCollection)
        Assert.AreEqual("5", a.SizeLength)
        Assert.AreEqual(Folder & "a.txt", a.PathFull)
        Assert.AreEqual(JSON.Item.FileOrDir.Collection, items.Single(Function(i) i.Name = "sub").SingleOrCollection)
        Dim u As New Uri(Server)
        Assert.AreEqual(Folder.Replace(u.Authority, User & ":" & Pass & "@" & u.Authority) & "a.txt", a.PathFullWithAuth)
        Dim ex = Assert.ThrowsAsync(Of WebException)(Function() Client.List(FolderPath & "none/"))
        Assert.AreEqual(HttpStatusCode.NotFound, DirectCast(ex.Response, HttpWebResponse).StatusCode)
    End Function

    <Test>
    Public Async Function CreateNewFolder_Nests_AndRefusesAMissingParent() As Task
        Assert.IsTrue(Await Client.CreateNewFolder(Folder, "x"))
        Assert.IsTrue(Await Client.CreateNewFolder(Folder & "x", "y"))
        CollectionAssert.AreEqual({"y"}, Await Names(FolderPath & "x/"))
        Dim ex = Assert.ThrowsAsync(Of WebException)(Function() Client.CreateNewFolder(Folder & "nope/", "z"))
        Assert.AreEqual(HttpStatusCode.Conflict, DirectCast(ex.Response, HttpWebResponse).StatusCode)
    End Function

    <Test>
    Public Async Function Upload_PathStreamAndUpload2Me_AndRefusesAMissingFolder() As Task
        Await TwoFiles()
        Dim reports As New List(Of ReportStatus)
        Client = New WClient(Server, FolderPath, User, Pass)
        Assert.IsTrue(Await Client.Upload2Me(Bytes(New String("x"c, 3000)), "c.bin", New SyncProgress(reports), CancellationToken.None))
        CollectionAssert.AreEqual({"a.txt", "b.txt", "c.bin"}, Await Names(FolderPath))
        Assert.AreEqual("100", reports.Last().ProgressPercentage)
        Dim ex = Assert.ThrowsAsync(Of WebDavException)(Function() Client.UploadFile(Folder & "nope/", Bytes("x"), WClient.UploadTypes.Stream, "d.txt"))
        Assert.AreEqual("Conflict", ex.Message)
    End Function

    <Test>
    Public Async Function Download_AsFileStreamAndString_AndAMissingFile() As Task
        Await TwoFiles()
        Dim local = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Await Client.DownloadFile(Folder & "a.txt", local)
        Assert.AreEqual("first", File.ReadAllText(local))
        Using s = Await Client.DownloadFileAsStream(Folder & "b.txt"), r As New StreamReader(s)
            Assert.AreEqual("second!", r.ReadToEnd())
        End Using
        Assert.AreEqual("first", Await Client.DownloadFileAsString(Folder & "a.txt"))
        ' DownloadFile keeps quiet about a failure and writes nothing; the others throw.
        Dim missing = local & ".none"
        Await Client.DownloadFile(Folder & "none.txt", missing)
        Assert.IsFalse(File.Exists(missing))
        Assert.AreEqual("Not Found", Assert.ThrowsAsync(Of WebDavException)(Function() Client.DownloadFileAsString(Folder & "none.txt")).Message)
    End Function

    <Test>
    Public Async Function CopyAndMove_WithAndWithoutRename_AndAMissingSource() As Task
        Await TwoFiles()
        Assert.IsTrue(Await Client.CreateNewFolder(Folder, "d"))
        Dim copied = Await Client.Copy(Folder & "a.txt", Folder & "d/a.txt")
        Assert.AreEqual(JSON.JSONCopyMove.CopyMoveStatus.FileCopiedMoved, copied.StatusSTR)
        Assert.AreEqual(JSON.JSONCopyMove.CopyMoveStatus.FileOverwrited, (Await Client.Copy(Folder & "b.txt", Folder & "d/a.txt")).StatusSTR)
        Assert.IsTrue((Await Client.CopyAndRename(Folder & "a.txt", Folder & "d/", "c.txt")).StatusBOOL)
        Assert.IsTrue((Await Client.Move(Folder & "b.txt", Folder & "d/b.txt")).StatusBOOL)
        Assert.IsTrue((Await Client.MoveAndRename(Folder & "a.txt", Folder & "d", "e.txt")).StatusBOOL)
        CollectionAssert.AreEqual({"d"}, Await Names(FolderPath))
        CollectionAssert.AreEqual({"a.txt", "b.txt", "c.txt", "e.txt"}, Await Names(FolderPath & "d/"))
        Assert.AreEqual("second!", Await Client.DownloadFileAsString(Folder & "d/a.txt"))
        Dim ex = Assert.ThrowsAsync(Of WebException)(Function() Client.Move(Folder & "none.txt", Folder & "d/none.txt"))
        Assert.AreEqual(HttpStatusCode.NotFound, DirectCast(ex.Response, HttpWebResponse).StatusCode)
    End Function

    <Test>
    Public Async Function Rename_FileAndFolder_InPlace() As Task
        Await TwoFiles()
        Assert.IsTrue(Await Client.CreateNewFolder(Folder, "old"))
        Assert.IsTrue(Await Client.RenameFile(Folder & "a.txt", "z.txt"))
        Assert.IsTrue(Await Client.RenameFolder(Folder & "old/", "new"))
        CollectionAssert.AreEqual({"b.txt", "new", "z.txt"}, Await Names(FolderPath))
        Assert.ThrowsAsync(Of WebException)(Function() Client.RenameFile(Folder & "a.txt", "y.txt"))
    End Function

    <Test>
    Public Async Function Delete_FileAndFolder_AndAMissingPath() As Task
        Await TwoFiles()
        Assert.IsTrue(Await Client.CreateNewFolder(Folder, "sub"))
        Assert.IsTrue(Await Client.Delete(Folder & "a.txt"))
        Assert.IsTrue(Await Client.Delete(Folder & "sub/"))
        CollectionAssert.AreEqual({"b.txt"}, Await Names(FolderPath))
        Dim ex = Assert.ThrowsAsync(Of WebException)(Function() Client.Delete(Folder & "a.txt"))
        Assert.AreEqual(HttpStatusCode.NotFound, DirectCast(ex.Response, HttpWebResponse).StatusCode)
    End Function

    <Test>
    Public Async Function ShareFile_MultiupOrg_FetchesTheFile_AndReportsAMissingOne() As Task
        If String.IsNullOrEmpty(Environment.GetEnvironmentVariable("https_proxy")) Then Assert.Ignore("No stand-in web services (https_proxy).")
        Await TwoFiles()
        Dim item = (Await Client.List(FolderPath)).Single(Function(i) i.Name = "b.txt")
        Dim lines As New List(Of String)
        Dim result = Await DAVshare.ShareFile_MultiupOrg(item.PathFullWithAuth, User, Pass, ProGres:=New SyncProgress(Of String)(lines))
        Assert.AreEqual("success", result.Error)
        Assert.AreEqual("[b.txt] shared successfully.", lines.Single())
        Using c As New HttpClient
            Assert.AreEqual("second!", Await c.GetStringAsync(result.Link))
        End Using
        Dim bad = Await DAVshare.ShareFile_MultiupOrg(item.PathFullWithAuth.Replace("b.txt", "none.txt"), User, Pass, ProGres:=New SyncProgress(Of String)(lines))
        StringAssert.Contains("NotFound", bad.Error)
        Assert.AreEqual("Error code: BadRequest", lines.Last())
    End Function

    <Test>
    Public Sub GetProvider_SetsTheProvidersAddress()
        Dim dav = CloudDav.GetProvider(CloudDav.ProvidersNameEnum.Box, "me@example.com", "pw")
        Assert.AreEqual("https://dav.box.com/dav/", WClient.DAVbase)
        Assert.AreEqual("me@example.com", WClient.User)
        CloudDav.GetProvider(CloudDav.ProvidersNameEnum.CloudMe, "me", "pw")
        Assert.AreEqual("https://webdav.cloudme.com/me/", WClient.DAVbase)
    End Sub

    ''' <summary>Collects reports as they come, without a synchronization context.</summary>
    Private Class SyncProgress(Of T)
        Implements IProgress(Of T)
        Private ReadOnly Items As List(Of T)
        Sub New(items As List(Of T))
            Me.Items = items
        End Sub
        Public Sub Report(value As T) Implements IProgress(Of T).Report
            Items.Add(value)
        End Sub
    End Class

    Private Class SyncProgress
        Inherits SyncProgress(Of ReportStatus)
        Sub New(items As List(Of ReportStatus))
            MyBase.New(items)
        End Sub
    End Class
End Class
