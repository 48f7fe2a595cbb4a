Imports System.Net.Http
Imports F = UpthereSDK.UClient.FileTypeFilterEnum
Imports S = UpthereSDK.UClient.SortByEnum

''' <summary>
''' Each job runs through UClient against the stand-in (https_proxy); every test logs in as a user of
''' its own, so the tests do not see each other's files.
''' </summary>
<TestFixture>
Public Class UClientTests

    ''' <summary>A session token for a new user from the service's login.</summary>
    Private Shared Async Function NewUser() As Task(Of String)
        Using h As New HttpClient()
            Dim name = "user" & Guid.NewGuid().ToString("N").Substring(0, 8)
            Dim res = Await h.PostAsync("https://upthere.io/api/account/login", New FormUrlEncodedContent(New Dictionary(Of String, String) From {{"username", name}, {"password", "pw"}}))
            Return CStr(Newtonsoft.Json.Linq.JObject.Parse(Await res.Content.ReadAsStringAsync())("token"))
        End Using
    End Function

    Private Shared Async Function NewClient() As Task(Of UClient)
        Return New UClient(UClient.ServicesEnum.vemio, Await NewUser(), "/Exports")
    End Function

    Private Shared Function Png(w As Integer, h As Integer) As Byte()
        Using bmp As New Drawing.Bitmap(w, h), ms As New IO.MemoryStream()
            bmp.Save(ms, Drawing.Imaging.ImageFormat.Png)
            Return ms.ToArray()
        End Using
    End Function

    Private Shared Function Text(s As String) As Byte()
        Return System.Text.Encoding.UTF8.GetBytes(s)
    End Function

    Private Shared Async Function Put(c As UClient, name As String, data As Byte()) As Task(Of JSON_UploadLocal)
        Return Await c.Upload(data, UClient.UploadTypes.DataObject, name)
    End Function

    Private Shared Async Function Fetch(url As String) As Task(Of Byte())
        Using h As New HttpClient()
            Return Await h.GetByteArrayAsync(url)
        End Using
    End Function

    Private Shared Function Names(items As List(Of JSON_List)) As String()
        Return items.Select(Function(i) i.name).ToArray()
    End Function

    <Test>
    Public Async Function UserInfo_OwnOther_AndErrorsComeBackInTheReply() As Task
        Dim c = Await NewClient()
        Dim otherToken = Await NewUser()
        Dim other = Await New UClient(UClient.ServicesEnum.vemio, otherToken, "/").UserInfo("")
        Dim mine = Await c.UserInfo("")
        Assert.IsNull(mine._ErrorMessage)
        Assert.AreEqual(mine.username & "@upthere.io", mine.email)
        Assert.Greater(mine.quota_bytes, 0)
        Dim pub = Await c.UserInfo(other.username)
        Assert.AreEqual(other.user_id, pub.user_id)
        Assert.IsNull(pub.email)
        Assert.AreEqual("user not found: nobody", (Await c.UserInfo("nobody"))._ErrorMessage)
        Assert.AreEqual("invalid or expired session token", (Await New UClient(UClient.ServicesEnum.vemio, "bad", "/").UserInfo(""))._ErrorMessage)
    End Function

    <Test>
    Public Async Function Upload_TwoFiles_FromPathAndStream() As Task
        Dim c = Await NewClient()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "up-" & Guid.NewGuid().ToString("N") & ".txt")
        IO.File.WriteAllText(path, "hello")
        Dim first = Await c.Upload(path, UClient.UploadTypes.Local, "first.txt")
        IO.File.Delete(path)
        Dim second As Boolean
        Using s As New IO.MemoryStream(Png(3, 3))
            second = Await c.Upload2Me(s, "second.png", Nothing, Threading.CancellationToken.None)
        End Using
        Assert.IsNull(first._ErrorMessage)
        Assert.AreEqual("/Exports/first.txt", first.Metadata.path)
        Assert.AreEqual(5, first.Metadata.size)
        Assert.IsTrue(second)
        CollectionAssert.AreEquivalent({"first.txt", "second.png"}, Names(Await c.List(10, F.all, S.Filename, True)))
        Using s As New IO.MemoryStream(Text("again"))
            Assert.IsFalse(Await c.Upload2Me(s, "second.png", Nothing, Threading.CancellationToken.None))
        End Using
        StringAssert.Contains("already exists", (Await Put(c, "first.txt", Text("x")))._ErrorMessage)
        Assert.ThrowsAsync(Of UpthereException)(Function() c.Upload(42, UClient.UploadTypes.DataObject, "n.txt"))
    End Function

    <Test>
    Public Async Function ListAndSearch_FilterSortAndOrder() As Task
        Dim c = Await NewClient()
        Await Put(c, "notes.txt", Text("n"))
        Await Put(c, "beach.png", Png(2, 2))
        Await Put(c, "beach-notes.txt", Text("b"))
        CollectionAssert.AreEqual({"beach-notes.txt", "beach.png", "notes.txt"}, Names(Await c.List(10, F.all, S.Filename, True)))
        CollectionAssert.AreEqual({"beach-notes.txt", "beach.png"}, Names(Await c.List(2, F.all, S.CreateTime, False)))
        CollectionAssert.AreEqual({"beach.png"}, Names(Await c.List(10, F.image, S.Filename, True)))
        CollectionAssert.AreEqual({"beach.png", "beach-notes.txt"}, Names(Await c.Search("beach", 10, F.all, S.Filename, False)))
        CollectionAssert.AreEqual({"beach-notes.txt", "notes.txt"}, Names(Await c.Search("title:notes", 10, F.document, S.Filename, True)))
        Dim ex = Assert.ThrowsAsync(Of UpthereException)(Function() New UClient(UClient.ServicesEnum.vemio, c.AccessToken, "/Missing").List(10, F.all, S.Filename, True))
        Assert.AreEqual("folder not found: /Missing", ex.Message)
    End Function

    <Test>
    Public Async Function DirectLink_ServesTheFile() As Task
        Dim c = Await NewClient()
        Dim img = Await Put(c, "pic.png", Png(40, 20))
        Dim doc = Await Put(c, "doc.txt", Text("direct"))
        Dim link = Await c.DirectLink(img.doc_id, img.branch_id, "d1", "10", "5")
        Dim docLink = Await c.DirectLink(doc.doc_id, doc.branch_id, Nothing)
        CollectionAssert.AreEqual(Png(40, 20), Await Fetch(link.Url))
        CollectionAssert.AreEqual(Text("direct"), Await Fetch(docLink.FileHotLink))
        Using ms As New IO.MemoryStream(Await Fetch(link.ImageHotLink)), scaled = Drawing.Image.FromStream(ms)
            Assert.AreEqual(10, scaled.Width)
        End Using
        Assert.AreEqual("object not found", (Await c.DirectLink("nope", Nothing, Nothing))._ErrorMessage)
    End Function

    <Test>
    Public Async Function Rename_OneOfTwo_ConflictAnswered() As Task
        Dim c = Await NewClient()
        Dim a = Await Put(c, "a.txt", Text("a"))
        Dim b = Await Put(c, "b.txt", Text("b"))
        Assert.AreEqual("c.txt", (Await c.Rename(a.doc_id, a.branch_id, "c.txt")).name)
        CollectionAssert.AreEqual({"b.txt", "c.txt"}, Names(Await c.List(10, F.all, S.Filename, True)))
        StringAssert.Contains("already exists", (Await c.Rename(b.doc_id, b.branch_id, "c.txt"))._ErrorMessage)
        Assert.ThrowsAsync(Of UpthereException)(Function() c.Rename(b.doc_id, b.branch_id, ""))
    End Function

    <Test>
    Public Async Function Thumbnail_OfAnImageFromTheListing() As Task
        Dim c = Await NewClient()
        Await Put(c, "big.png", Png(300, 200))
        Await Put(c, "plain.txt", Text("t"))
        Dim items = Await c.List(10, F.all, S.Filename, True)
        Using s = Await c.Thumbnail(items.Single(Function(i) i.name = "big.png").preview_url), thumb = Drawing.Image.FromStream(s)
            Assert.AreEqual(128, thumb.Width)
            Assert.AreEqual(85, thumb.Height)
        End Using
        Assert.ThrowsAsync(Of UpthereException)(Function() c.Thumbnail(items.Single(Function(i) i.name = "plain.txt").preview_url))
    End Function

    <Test>
    Public Async Function Download_AsFileAndAsStream() As Task
        Dim c = Await NewClient()
        Dim one = Await Put(c, "one.txt", Text("first file"))
        Dim two = Await Put(c, "two.png", Png(6, 6))
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "up-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Dim reports As New List(Of ReportStatus)
        Await c.Download(one.doc_id, Nothing, Nothing, one.branch_id, dir, "saved.txt", New SyncProgress(Sub(r) reports.Add(r)))
        Assert.AreEqual("first file", IO.File.ReadAllText(IO.Path.Combine(dir, "saved.txt")))
        Assert.IsTrue(reports.Last().Finished)
        IO.Directory.Delete(dir, True)
        Using s = Await c.DownloadFileAsStream(two.doc_id, Nothing, Nothing, two.branch_id), ms As New IO.MemoryStream()
            s.CopyTo(ms)
            CollectionAssert.AreEqual(Png(6, 6), ms.ToArray())
        End Using
        Dim ex = Assert.ThrowsAsync(Of UpthereException)(Function() c.DownloadFileAsStream("missing", Nothing, Nothing, Nothing))
        Assert.AreEqual("object not found", ex.Message)
    End Function

    <Test>
    Public Async Function Delete_OneOfTwo() As Task
        Dim c = Await NewClient()
        Dim a = Await Put(c, "a.txt", Text("a"))
        Await Put(c, "b.txt", Text("b"))
        CollectionAssert.AreEqual({"a.txt"}, (Await c.Delete(a.doc_id, a.branch_id)).deleted)
        CollectionAssert.AreEqual({"b.txt"}, Names(Await c.List(10, F.all, S.Filename, True)))
        Assert.AreEqual("object not found", (Await c.Delete(a.doc_id, a.branch_id))._ErrorMessage)
    End Function

    <Test>
    Public Async Function DownloadFileToFolder_SavesPickedFiles() As Task
        Dim c = Await NewClient()
        Dim one = Await Put(c, "one.txt", Text("1"))
        Dim two = Await Put(c, "two.txt", Text("22"))
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "up-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        For Each up In {one, two}
            Assert.IsTrue(Await c.DownloadFileToFolder(New UpthereSDK.UpthereSDK.bll.models.File With {.FileID = up.doc_id, .BranchID = up.branch_id, .Name = up.Metadata.name}, dir))
        Next
        Assert.AreEqual("22", IO.File.ReadAllText(IO.Path.Combine(dir, "two.txt")))
        Assert.AreEqual(2, IO.Directory.GetFiles(dir).Length)
        IO.Directory.Delete(dir, True)
        Assert.ThrowsAsync(Of UpthereException)(Function() c.DownloadFileToFolder(New UpthereSDK.UpthereSDK.bll.models.File With {.FileID = one.doc_id, .Name = "x.txt"}, dir))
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
