Imports System.IO
Imports System.Text
Imports System.Threading
Imports PrilaTec
Imports PrilaTec.JSON

' Runs the jobs of 008 through DClient against the stand-in (dataroom.prilatec.test, reached through
' https_proxy). Each test signs in as its own user, so each starts from an empty file room.
<TestFixture>
Public Class DClientTests

    Private Const Base As String = "https://dataroom.prilatec.test/api/v4"

    Private Class Collect
        Implements IProgress(Of ReportStatus)
        Public ReadOnly Reports As New List(Of ReportStatus)
        Public Sub Report(value As ReportStatus) Implements IProgress(Of ReportStatus).Report
            SyncLock Reports
                Reports.Add(value)
            End SyncLock
        End Sub
    End Class

    Private Shared Async Function SignIn() As Task(Of DClient)
        Using http As New HttpClient()
            Dim body = New JObject From {{"userName", "user-" & Guid.NewGuid().ToString("N")}, {"password", "secret"}}
            Dim r = Await http.PostAsync(Base & "/auth/login", New StringContent(body.ToString(), Encoding.UTF8, "application/json"))
            Dim token = CStr(JObject.Parse(Await r.Content.ReadAsStringAsync())("token"))
            Return Await DClient.GetClientAsByUsernamePassword(token, Base)
        End Using
    End Function

    Private Shared Function Stream(text As String) As Stream
        Return New MemoryStream(Encoding.UTF8.GetBytes(text))
    End Function

    Private Shared Async Function Names(c As DClient, parentId As Integer) As Task(Of List(Of String))
        Return (Await c.FoldersGetParentId(parentId)).items.Select(Function(n) n.name).ToList()
    End Function

    Private Shared Async Function Download(url As String) As Task(Of String)
        Using http As New HttpClient()
            Return Await http.GetStringAsync(url)
        End Using
    End Function

    <Test>
    Public Async Function UserInfo_ReadsTheAccount_AndABadTokenIsRefused() As Task
        Dim c = Await SignIn()
        Dim info = Await c.GetUserInfo()
        StringAssert.StartsWith("user-", info.login)
        Assert.ThrowsAsync(Of PrilaTecException)(Function() DClient.GetClientAsByUsernamePassword("not-a-token", Base))
    End Function

    <Test>
    Public Async Function CreateRoomAndFolders_ASecondFolderOfTheSameNameAlreadyExists() As Task
        Dim c = Await SignIn()
        Dim room = Await c.CreateRoom(0, "Projects")
        Dim a = Await c.CreateFolders("Drafts", CStr(room.id))
        Dim b = Await c.CreateFolders("Final", CStr(room.id))
        Assert.IsTrue(a.Success AndAlso b.Success)
        CollectionAssert.AreEqual({"Drafts", "Final"}, Await Names(c, room.id))
        Dim again = Await c.CreateFolders("Drafts", CStr(room.id))
        Assert.IsFalse(again.Success)
        Assert.AreEqual(JSON_CreateNewFolder.StatusEnum.AlreadyExists, again.Status)
    End Function

    <Test>
    Public Async Function ListRootAndAFolder_AMissingFolderIsAnError() As Task
        Dim c = Await SignIn()
        Dim r1 = Await c.CreateRoom(0, "Alpha")
        Await c.CreateRoom(0, "Beta")
        Await c.CreateFolders("Inner", CStr(r1.id))
        Dim root = Await c.RootListFiles()
        CollectionAssert.AreEqual({"Alpha", "Beta"}, root.items.Select(Function(n) n.name).ToList())
        Assert.AreEqual(JSON_FileFolderMetadata.fileORfolder.room, root.items(0).File_Folder)
        Dim inner = Await c.FoldersGetParentId(r1.id)
        Assert.AreEqual("Inner", inner.items.Single().name)
        Assert.AreEqual(JSON_FileFolderMetadata.fileORfolder.folder, inner.items(0).File_Folder)
        Dim ex = Assert.ThrowsAsync(Of PrilaTecException)(Function() c.FoldersGetParentId(987654))
        StringAssert.Contains("not found", ex.Message)
    End Function

    <Test>
    Public Async Function UploadTwoFiles_IntoTheFirstRoom_AndNotIntoAMissingFolder() As Task
        Dim c = Await SignIn()
        Dim room = Await c.CreateRoom(0, "Inbox")
        Dim progress As New Collect
        Assert.IsTrue(Await c.Upload2Me(Stream("first file"), "one.txt", progress, CancellationToken.None))
        Assert.IsTrue(Await c.Upload2Me(Stream("second file"), "two.txt", progress, CancellationToken.None))
        Dim files = (Await c.FoldersGetParentId(room.id)).items
        CollectionAssert.AreEqual({"one.txt", "two.txt"}, files.Select(Function(n) n.name).ToList())
        Assert.AreEqual("second file", Await Download((Await c.GetFileDownloadUrl(CLng(files(1).id))).downloadUrl))
        Assert.IsTrue(progress.Reports.Last().Finished)
        c.UploadParentID = 987654
        Assert.ThrowsAsync(Of PrilaTecException)(Function() c.Upload2Me(Stream("x"), "x.txt", progress, CancellationToken.None))
    End Function

    <Test>
    Public Async Function Rename_AFile_ButNotOntoATakenName() As Task
        Dim c = Await SignIn()
        Dim room = Await c.CreateRoom(0, "Docs")
        Await c.Upload2Me(Stream("a"), "a.txt", Nothing, CancellationToken.None)
        Await c.Upload2Me(Stream("b"), "b.txt", Nothing, CancellationToken.None)
        Dim a = (Await c.FoldersGetParentId(room.id)).items(0)
        Assert.IsTrue((Await c.FilesUpdate(a.id, "name", "renamed.txt")).Success)
        CollectionAssert.AreEquivalent({"renamed.txt", "b.txt"}, Await Names(c, room.id))
        Dim ex = Assert.ThrowsAsync(Of PrilaTecException)(Function() c.FilesUpdate(a.id, "name", "b.txt"))
        StringAssert.Contains("already exists", ex.Message)
    End Function

    <Test>
    Public Async Function CopyAndMove_AFile_AndNotIntoAMissingFolder() As Task
        Dim c = Await SignIn()
        Dim room = Await c.CreateRoom(0, "Work")
        Dim f1 = Await c.CreateFolders("Copies", CStr(room.id))
        Dim f2 = Await c.CreateFolders("Archive", CStr(room.id))
        Await c.Upload2Me(Stream("report"), "report.txt", Nothing, CancellationToken.None)
        Dim file = (Await c.FoldersGetParentId(room.id)).items.First(Function(n) n.name = "report.txt")
        Dim copy = Await c.CopyFile(file.id, f1.id, "report copy.txt", Nothing)
        Assert.IsTrue(copy.Success)
        Assert.AreEqual(f1.id, copy.parentId)
        Dim iclient As IClient = c
        Dim moved = Await iclient.MoveFile(CStr(file.id), f2.id, "report.txt", Nothing)
        Assert.AreEqual(f2.id, moved.parentId)
        CollectionAssert.AreEqual({"report copy.txt"}, Await Names(c, f1.id))
        CollectionAssert.AreEqual({"report.txt"}, Await Names(c, f2.id))
        CollectionAssert.DoesNotContain(Await Names(c, room.id), "report.txt")
        Assert.ThrowsAsync(Of PrilaTecException)(Function() iclient.MoveFile(CStr(copy.Id), 987654, "x.txt", Nothing))
    End Function

    <Test>
    Public Async Function DeleteOneAndSeveral_AndAnAlreadyDeletedFileIsAnError() As Task
        Dim c = Await SignIn()
        Dim room = Await c.CreateRoom(0, "Trash test")
        For Each n In {"1.txt", "2.txt", "3.txt"}
            Await c.Upload2Me(Stream(n), n, Nothing, CancellationToken.None)
        Next
        Dim ids = (Await c.FoldersGetParentId(room.id)).items.Select(Function(n) n.id).ToList()
        Assert.IsTrue((Await c.FilesDeleteFile(ids(0), True)).Success)
        CollectionAssert.AreEqual({"2.txt", "3.txt"}, Await Names(c, room.id))
        Assert.IsTrue((Await c.FilesDeleteMultipleFiles(New List(Of Integer) From {ids(1), ids(2)})).Success)
        CollectionAssert.IsEmpty(Await Names(c, room.id))
        Assert.ThrowsAsync(Of PrilaTecException)(Function() c.FilesDeleteFile(ids(0), True))
    End Function

    <Test>
    Public Async Function DownloadLink_OfAFile_AndNotOfAFolder() As Task
        Dim c = Await SignIn()
        Dim room = Await c.CreateRoom(0, "Share")
        Await c.Upload2Me(Stream("shared content"), "shared.txt", Nothing, CancellationToken.None)
        Dim file = (Await c.FoldersGetParentId(room.id)).items.Single()
        Dim link = Await c.GetFileDownloadUrl(CLng(file.id))
        Assert.AreEqual("shared content", Await Download(link.downloadUrl))
        Dim ex = Assert.ThrowsAsync(Of PrilaTecException)(Function() c.GetFileDownloadUrl(CLng(room.id)))
        StringAssert.Contains("not found", ex.Message)
    End Function

    <Test>
    Public Sub QueryString_SkipsEmptyValuesAndEncodes()
        Dim q = DrAutilities.AsQueryString(New Dictionary(Of String, String) From {{"parent_id", "7"}, {"sort", Nothing}, {"filter", "name:cn:a b"}})
        Assert.AreEqual("?parent_id=7&filter=name%3Acn%3Aa+b", q)
        Assert.AreEqual("", DrAutilities.AsQueryString(New Dictionary(Of String, String)))
    End Sub

    <Test>
    Public Sub Filters_NameTheOperatorAndType()
        Assert.AreEqual("name:cn:report", New Filtering.FilterName With {.NameKeyword = "report", .Operator = DrAutilities.FormulaEnum.cn}.FilterString)
        Assert.AreEqual("type:eq:folder", New ListRootFiltering.FilterType With {.FilesFolders = DrAutilities.FilesFoldersEnum.folder}.FilterString)
        Assert.AreEqual("type:eq:files,folders", New ListRootFiltering.FilterType With {.FilesFolders = DrAutilities.FilesFoldersEnum.both}.FilterString)
    End Sub

End Class
