Imports System.Net.Http
Imports R = CloudinarySDK.CdYutilities.ResourceTypeEnum
Imports T = CloudinarySDK.CdYutilities.TypeEnum

''' <summary>
''' Each job runs through CClient against the stand-in (https_proxy); every test works in a cloud of its
''' own, so the tests do not see each other's files.
''' </summary>
<TestFixture>
Public Class CClientTests

    Private Shared Function NewClient() As CClient
        Return New CClient("test" & Guid.NewGuid().ToString("N").Substring(0, 10), "key1", "secret1")
    End Function

    Private Shared Function Png(w As Integer, h As Integer) As Byte()
        Using bmp As New Drawing.Bitmap(w, h), ms As New IO.MemoryStream()
            bmp.Save(ms, Drawing.Imaging.ImageFormat.Png)
            Return ms.ToArray()
        End Using
    End Function

    Private Shared Async Function Put(c As CClient, name As String, Optional tags As String() = Nothing, Optional folder As String = Nothing) As Task(Of JSON_FileMetadata)
        Return Await c.Upload(New CClient.Config_UploadOptions With {.FileToUpload = Png(4, 3), .FileName = name, .PublicID = IO.Path.GetFileNameWithoutExtension(name), .Folder = folder, .Tags = If(tags Is Nothing, Nothing, tags.ToList())}, R.image)
    End Function

    Private Shared Async Function Fetch(url As String) As Task(Of HttpResponseMessage)
        Using h As New HttpClient()
            Return Await h.GetAsync(url)
        End Using
    End Function

    <Test>
    Public Async Function Upload_TwoImages_FromFileAndStream_WrongSecretRefused() As Task
        Dim c = NewClient()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "cld-" & Guid.NewGuid().ToString("N") & ".png")
        IO.File.WriteAllBytes(path, Png(5, 7))
        Dim first = Await c.Upload(New CClient.Config_UploadOptions With {.FileToUpload = path, .PublicID = "first"}, R.image)
        IO.File.Delete(path)
        Dim reports As New List(Of ReportStatus)
        Dim second As Boolean
        Using s As New IO.MemoryStream(Png(2, 2))
            second = Await c.Upload2Me(s, "second.png", New SyncProgress(Sub(r) reports.Add(r)), Threading.CancellationToken.None)
        End Using
        Assert.AreEqual("first", first.public_id)
        Assert.AreEqual(5, first.width)
        Assert.AreEqual(7, first.height)
        Assert.IsTrue(second)
        Assert.IsTrue(reports.Last().Finished)
        CollectionAssert.AreEqual(Png(5, 7), Await (Await Fetch(first.secure_url)).Content.ReadAsByteArrayAsync())
        Assert.AreEqual(2, (Await c.ListAllFiles(R.image)).resources.Count)

        Dim bad As New CClient(c.CloudName, c.APIKey, "wrong")
        Dim ex = Assert.ThrowsAsync(Of CloudinaryException)(Function() bad.Upload(New CClient.Config_UploadOptions With {.FileToUpload = Png(1, 1), .FileName = "x.png"}, R.image))
        StringAssert.Contains("Invalid api_key or api_secret", ex.Message)
        Assert.Throws(Of CloudinaryException)(Sub() c.Upload(New CClient.Config_UploadOptions With {.FileToUpload = 42}, R.image).GetAwaiter().GetResult())
    End Function

    <Test>
    Public Async Function ListAllFiles_PagesWithCursor() As Task
        Dim c = NewClient()
        For Each n In {"a.png", "b.png", "c.png"}
            Await Put(c, n)
        Next
        Dim page1 = Await c.ListAllFiles(R.image, T.upload, Limit:=2)
        Dim page2 = Await c.ListAllFiles(R.image, T.upload, Limit:=2, MoreCursor:=page1.MoreCursor)
        CollectionAssert.AreEqual({"a", "b"}, page1.resources.Select(Function(f) f.public_id))
        CollectionAssert.AreEqual({"c"}, page2.resources.Select(Function(f) f.public_id))
        Assert.IsNull(page2.MoreCursor)
        CollectionAssert.AreEqual({"image"}, (Await c.ContainsTypes()).resource_types)
    End Function

    <Test>
    Public Async Function ListByTag_Tags_AndFolders() As Task
        Dim c = NewClient()
        Await Put(c, "tom.png", {"cat"}, "albums/cats")
        Await Put(c, "kit.png", {"cat", "small"}, "albums/cats")
        Await Put(c, "rex.png", {"dog"}, "albums/dogs")
        Dim cats = Await c.ListFilesByTag("cat", R.image, IncludeTags:=True)
        CollectionAssert.AreEquivalent({"albums/cats/tom", "albums/cats/kit"}, cats.resources.Select(Function(f) f.public_id))
        CollectionAssert.AreEqual({"cat", "dog", "small"}, (Await c.ListTags(R.image)).tags)
        CollectionAssert.AreEqual({"albums"}, (Await c.ListRootFolders()).folders.Select(Function(f) f.path))
        CollectionAssert.AreEqual({"albums/cats", "albums/dogs"}, (Await c.ListSupFolders("albums")).folders.Select(Function(f) f.path))
        Dim ex = Assert.ThrowsAsync(Of CloudinaryException)(Function() c.ListSupFolders("birds"))
        StringAssert.Contains("Can't find folder with path birds", ex.Message)
    End Function

    <Test>
    Public Async Function SearchByName_FindsMatchingFiles() As Task
        Dim c = NewClient()
        For Each n In {"sunset-beach.png", "sunset-hill.png", "forest.png"}
            Await Put(c, n, {"trip"})
        Next
        Dim found = Await c.SearchByName("sunset", IncludeTags:=True)
        Assert.AreEqual(2, found.total_count)
        CollectionAssert.AreEquivalent({"sunset-beach", "sunset-hill"}, found.resources.Select(Function(f) f.public_id))
        CollectionAssert.AreEqual({"trip"}, found.resources(0).tags)
        Assert.ThrowsAsync(Of CloudinaryException)(Function() c.Search("no such expression"))
    End Function

    <Test>
    Public Async Function GetMetadata_OneAndMany() As Task
        Dim c = NewClient()
        Await Put(c, "one.png", {"x"})
        Await Put(c, "two.png")
        Dim one = Await c.GetFileMetadata("one", R.image, IncludeTags:=True)
        Assert.AreEqual("png", one.format)
        Assert.AreEqual(4, one.width)
        CollectionAssert.AreEqual({"x"}, one.tags)
        Dim many = Await c.GetFilesMetadata(New List(Of String) From {"one", "two"}, R.image)
        CollectionAssert.AreEquivalent({"one", "two"}, many.resources.Select(Function(f) f.public_id))
        Dim ex = Assert.ThrowsAsync(Of CloudinaryException)(Function() c.GetFileMetadata("three", R.image))
        StringAssert.Contains("Resource not found - three", ex.Message)
    End Function

    <Test>
    Public Async Function ChangeAccessMode_ByIdsAndByTag() As Task
        Dim c = NewClient()
        Dim a = Await Put(c, "a.png", {"pub"})
        Dim b = Await Put(c, "b.png", {"pub"})
        Assert.IsTrue(Await c.ChangeFileAccessMode(New List(Of String) From {"a", "b"}, CdYutilities.AccessModeEnum.authenticated, R.image, T.upload))
        Assert.AreEqual(Net.HttpStatusCode.Unauthorized, (Await Fetch(a.secure_url)).StatusCode)
        Assert.AreEqual("authenticated", (Await c.GetFileMetadata("b", R.image)).access_mode)
        Assert.IsTrue(Await c.ChangeFileAccessModeByTag("pub", CdYutilities.AccessModeEnum.public, R.image, T.upload))
        Assert.AreEqual(Net.HttpStatusCode.OK, (Await Fetch(b.secure_url)).StatusCode)
        Assert.IsFalse(Await c.ChangeFileAccessMode(New List(Of String) From {"missing"}, CdYutilities.AccessModeEnum.public, R.image, T.upload))
    End Function

    <Test>
    Public Async Function DeleteOne_ThenRestore() As Task
        Dim c = NewClient()
        Await Put(c, "keep.png")
        Await Put(c, "drop.png")
        Dim del = Await c.DeleteFile("drop", R.image, T.upload)
        Assert.AreEqual("deleted", del.deleted("drop"))
        CollectionAssert.AreEqual({"keep"}, (Await c.ListAllFiles(R.image)).resources.Select(Function(f) f.public_id))
        Assert.IsTrue(Await c.RestoreDeletedFiles(New List(Of String) From {"drop"}, R.image, T.upload))
        CollectionAssert.AreEquivalent({"keep", "drop"}, (Await c.ListAllFiles(R.image)).resources.Select(Function(f) f.public_id))
        Assert.IsFalse(Await c.RestoreDeletedFiles(New List(Of String) From {"keep"}, R.image, T.upload))
        Assert.AreEqual("not_found", (Await c.DeleteFile("ghost", R.image, T.upload)).deleted("ghost"))
    End Function

    <Test>
    Public Async Function UserInfo_AndPing() As Task
        Dim c = NewClient()
        Assert.AreEqual("ok", (Await c.PingCloudinary()).status)
        Dim a = Await Put(c, "a.png")
        Dim b = Await Put(c, "b.png")
        Dim info = Await c.UserInfo()
        Assert.AreEqual(2, info.resources)
        Assert.AreEqual(a.bytes + b.bytes, info.storage.usage)
        Dim ex = Assert.ThrowsAsync(Of CloudinaryException)(Function() New CClient(c.CloudName, "other", "secret1").PingCloudinary())
        StringAssert.Contains("Invalid api_key", ex.Message)
    End Function

    <Test>
    Public Async Function CreateZip_HoldsTheFiles() As Task
        Dim c = NewClient()
        Await Put(c, "a.png", folder:="set")
        Await Put(c, "b.png", folder:="set")
        Dim zip = Await c.CreateZip(New List(Of String) From {"set/a", "set/b"}, R.image, NoSubfolders:=True)
        Assert.AreEqual(2, CInt(zip.JSON("resource_count")))
        Dim data = Await (Await Fetch(CStr(zip.JSON("secure_url")))).Content.ReadAsStreamAsync()
        Using archive As New IO.Compression.ZipArchive(data)
            CollectionAssert.AreEquivalent({"a.png", "b.png"}, archive.Entries.Select(Function(e) e.FullName))
        End Using
        Assert.ThrowsAsync(Of CloudinaryException)(Function() c.CreateZip(New List(Of String), R.image))
    End Function

    <Test>
    Public Async Function DownloadFileToFolder_SavesPickedFiles() As Task
        Dim c = NewClient()
        Dim a = Await Put(c, "a.png")
        Dim b = Await Put(c, "b.png")
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "cld-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Assert.IsTrue(Await c.DownloadFileToFolder(New CloudinarySDK.CloudinarySDK.bll.models.File With {.Url = a.secure_url, .Name = "first.png"}, dir))
        Assert.IsTrue(Await c.DownloadFileToFolder(New CloudinarySDK.CloudinarySDK.bll.models.File With {.Url = b.secure_url}, dir))
        CollectionAssert.AreEquivalent({"first.png", "b.png"}, IO.Directory.GetFiles(dir).Select(Function(f) IO.Path.GetFileName(f)))
        IO.Directory.Delete(dir, True)
        Assert.ThrowsAsync(Of CloudinaryException)(Function() c.DownloadFileToFolder(New CloudinarySDK.CloudinarySDK.bll.models.File With {.Url = a.secure_url}, dir))
    End Function

    ''' <summary>Reports at once on the calling thread (Progress(Of T) would post them later).</summary>
    Private Class SyncProgress
        Implements IProgress(Of ReportStatus)
        Private ReadOnly OnReport As Action(Of ReportStatus)
        Sub New(onReport As Action(Of ReportStatus))
            Me.OnReport = onReport
        End Sub
        Public Sub Report(value As ReportStatus) Implements IProgress(Of ReportStatus).Report
            OnReport(value)
        End Sub
    End Class
End Class
