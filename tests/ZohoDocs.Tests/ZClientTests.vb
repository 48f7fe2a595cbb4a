' Runs the Zoho Docs client's jobs against the stand-in (http_proxy/https_proxy set by test.sh).
<TestFixture>
Public Class ZClientTests

    Private Shared Function Bytes(content As String) As Stream
        Return New MemoryStream(Text.Encoding.UTF8.GetBytes(content))
    End Function

    ''' <summary>A client on a new account holding a.txt and b.txt in its root, uploaded as 006 does.</summary>
    Private Shared Async Function NewAccount() As Task(Of ZClient)
        Dim token = Await GetToken.Get_GenerateAuthToken("u" & Guid.NewGuid().ToString("N") & "@example.com", "secret")
        Dim client As New ZClient(token)
        Assert.IsTrue(Await client.Upload2Me(Bytes("first"), "a.txt", Nothing, CancellationToken.None))
        Assert.IsTrue(Await client.Upload2Me(Bytes("second!"), "b.txt", Nothing, CancellationToken.None))
        Return client
    End Function

    Private Shared Async Function Root(client As ZClient) As Task(Of JSON_FilesMetadata)
        Return Await client.Listing.List(ZhOutilities.Category._ALL_, Nothing, Nothing)
    End Function

    Private Shared Function IdOf(list As IEnumerable(Of JSON2.JSON_ListAllFiles_FILE), docName As String) As String
        Return list.Single(Function(f) f.DOCNAME = docName).DOCID
    End Function

    <Test>
    Public Async Function Token_ForAnAccount_AndRefusedForAWrongPassword() As Task
        Dim email = "t" & Guid.NewGuid().ToString("N") & "@example.com"
        Dim token = Await GetToken.Get_GenerateAuthToken(email, "pw1")
        StringAssert.IsMatch("^[0-9a-f]{32}$", token)
        Assert.AreNotEqual(token, Await GetToken.Get_GenerateAuthToken(email, "pw1"))
        Assert.AreEqual("API_INVALID_PASSWORD", Await GetToken.Get_GenerateAuthToken(email, "pw2"))
    End Function

    <Test>
    Public Async Function Listing_ListsRootAndAFolder_AndRefusesAMissingFolder() As Task
        Dim client = Await NewAccount()
        Dim folderId = (Await client.Folder.CreateNewFolder("docs")).response.result.folderid
        Dim up = Await client.File.UploadLocal(Bytes("in docs"), "c.txt", PrireLor.ZohoDocsSDK.File.UploadTypes.Stream, folderId)
        Dim top = Await Root(client)
        CollectionAssert.AreEqual({"a", "b"}, top.FILES.Select(Function(f) f.DOCNAME))
        Assert.AreEqual("docs", top.FOLDERS.Single().FOLDER_NAME)
        Dim inside = Await client.Listing.List(New ID With {.Value = folderId})
        Assert.AreEqual(up.response.result.DocumentDetail.DOCID, inside.FILES.Single().DOCID)
        StringAssert.Contains("No such folder", Assert.ThrowsAsync(Of ZohoException)(Function() client.Listing.List(New ID With {.Value = "nope"})).Message)
    End Function

    <Test>
    Public Async Function Folder_CreatesNestedAndRenames_AndRefusesATakenName() As Task
        Dim client = Await NewAccount()
        Dim a = (Await client.Folder.CreateNewFolder("A")).response.result.folderid
        Dim b = (Await client.Folder.CreateNewFolder("B", a)).response.result.folderid
        Dim renamed = Await client.Folder.RenameFolder(b, "C")
        Assert.AreEqual("C", renamed.response.result.FOLDER_NAME)
        Assert.AreEqual("C", (Await client.Listing.List(New ID With {.Value = a})).FOLDERS.Single().FOLDER_NAME)
        Assert.AreEqual("A folder of that name exists.", (Await client.Folder.CreateNewFolder("A")).TheError)
    End Function

    <Test>
    Public Async Function Upload_StoresStreamAndPath_AndRefusesAMissingFolder() As Task
        Dim client = Await NewAccount()
        Dim path = IO.Path.GetTempFileName()
        IO.File.WriteAllText(path, "from disk")
        Dim up = Await client.File.UploadLocal(path, "c.txt", PrireLor.ZohoDocsSDK.File.UploadTypes.FilePath)
        Assert.AreEqual("txt", up.response.result.DocumentDetail.FILE_EXTN)
        CollectionAssert.AreEqual({"a", "b", "c"}, (Await Root(client)).FILES.Select(Function(f) f.DOCNAME))
        Dim bad = Await client.File.UploadLocal(Bytes("x"), "d.txt", PrireLor.ZohoDocsSDK.File.UploadTypes.Stream, "nofolder")
        Assert.AreEqual("No such folder.", bad.TheError)
    End Function

    <Test>
    Public Async Function Download_ToFileAndStream() As Task
        Dim client = Await NewAccount()
        Dim big = New String("z"c, 5000) & "end"
        Assert.IsTrue(Await client.Upload2Me(Bytes(big), "big.txt", Nothing, CancellationToken.None))
        Dim id = IdOf((Await Root(client)).FILES, "big")
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Dim reports As New List(Of ReportStatus)
        Await client.File.DownloadFile(id, dir, "got.txt", ReportCls:=New SyncProgress(reports))
        Assert.AreEqual(big, IO.File.ReadAllText(IO.Path.Combine(dir, "got.txt")))
        Assert.AreEqual("100", CStr(reports.Last().ProgressPercentage))
        Using s = Await client.File.DownloadFileAsStream(IdOf((Await Root(client)).FILES, "b")), r As New StreamReader(s)
            Assert.AreEqual("second!", r.ReadToEnd())
        End Using
    End Function

    <Test>
    Public Async Function File_CopyMoveTrashDelete_AndRefusesDeletingUntrashed() As Task
        Dim client = Await NewAccount()
        Dim folderId = (Await client.Folder.CreateNewFolder("box")).response.result.folderid
        Dim files = (Await Root(client)).FILES
        Dim a = IdOf(files, "a"), b = IdOf(files, "b")
        Dim copy = Await client.File.CopyFile(a, folderId)
        Assert.AreNotEqual(a, copy.response.result.DocumentDetail.DOCID)
        Assert.AreEqual(folderId, CStr((Await client.File.MoveFile(b, folderId)).JSON("response")("result")("DocumentDetail")("FOLDER_ID")))
        CollectionAssert.AreEquivalent({"a", "b"}, (Await client.Listing.List(New ID With {.Value = folderId})).FILES.Select(Function(f) f.DOCNAME))
        Assert.AreEqual("Only a trashed document can be deleted.", (Await client.File.DeleteFile(a)).TheError)
        Await client.File.TrashFile(a)
        CollectionAssert.IsEmpty((Await Root(client)).FILES)
        Assert.IsNull((Await client.File.DeleteFile(a)).TheError)
        Assert.AreEqual("No such document.", (Await client.File.TrashFile(a)).TheError)
    End Function

    <Test>
    Public Async Function Sharing_SharesWithUsersAndUnshares_AndRefusesABadAddress() As Task
        Dim client = Await NewAccount()
        Dim a = IdOf((Await Root(client)).FILES, "a")
        Dim shared1 = Await client.Sharing.ShareFiles({"x@example.com", "y@example.com"}, {a}, Enums.Sharing_RolesInfo.view)
        Assert.AreEqual("Shared successfully", shared1.ResultMessage)
        Assert.AreEqual("x@example.com,y@example.com", (Await client.Sharing.GetSharedDetailsForFile(a)).response.result.shareduserlist)
        Await client.Sharing.UnShareFile(a, {"x@example.com"})
        Assert.AreEqual("y@example.com", (Await client.Sharing.GetSharedDetailsForFile(a)).response.result.shareduserlist)
        Dim ex = Assert.ThrowsAsync(Of ZohoException)(Function() client.Sharing.ShareFiles({"nobody"}, {a}, Enums.Sharing_RolesInfo.edit))
        Assert.AreEqual("Invalid e-mail address.", ex.Message)
        Assert.AreEqual("400", ex.ErrorCode)
    End Function

    <Test>
    Public Async Function PublicLink_ServesTheFileUntilDisabled() As Task
        Dim client = Await NewAccount()
        Dim b = IdOf((Await Root(client)).FILES, "b")
        Dim link = (Await client.Sharing.GetGeneralPublicLinkForSharedWithMeFile(b)).response.result.permaLink
        Using c As New HttpClient
            Assert.AreEqual("second!", Await c.GetStringAsync(link))
            Await client.Sharing.DisableGeneralPublicLinkForSharedWithMeFile(b)
            Assert.AreEqual(Net.HttpStatusCode.NotFound, (Await c.GetAsync(link)).StatusCode)
        End Using
        Assert.ThrowsAsync(Of ZohoException)(Function() client.Sharing.GetGeneralPublicLinkForSharedWithMeFile("missing"))
    End Function

    <Test>
    Public Async Function Tags_AddListRemove_AndRefusesAnAbsentTag() As Task
        Dim client = Await NewAccount()
        Dim a = IdOf((Await Root(client)).FILES, "a")
        Await client.Tags.AddFileTag(a, "red")
        Dim added = Await client.Tags.AddFileTag(a, {"green", "blue"})
        CollectionAssert.AreEqual({"red", "green", "blue"}, added.TheTagsList)
        CollectionAssert.AreEqual({"red", "green", "blue"}, (Await client.Tags.ListTags()).response.result.tags.Select(Function(t) t.tagName))
        Await client.Tags.RemoveFileTag(a, {"red"})
        Assert.AreEqual("blue", CStr((Await client.Tags.RemoveFileTag(a, {"green"})).JSON("response")("result")("TagDetails")("tags")))
        Dim ex = Assert.ThrowsAsync(Of ZohoException)(Function() client.Tags.RemoveFileTag(a, {"red"}))
        StringAssert.Contains("Tag red is not on this document.", ex.Message)
    End Function

    <Test>
    Public Async Function Revisions_CountEachUploadOfAName() As Task
        Dim client = Await NewAccount()
        Assert.IsTrue(Await client.Upload2Me(Bytes("first, again"), "a.txt", Nothing, CancellationToken.None))
        Dim a = IdOf((Await Root(client)).FILES, "a")
        Dim all = Await client.File.FileRevisionDetails(a, ZhOutilities.RevisionType.all)
        CollectionAssert.AreEqual({"2", "1"}, all.response.result.revisions.Select(Function(r) r.VERSION))
        Assert.AreEqual(12L, (Await client.File.FileRevisionDetails(a, ZhOutilities.RevisionType.latest)).response.result.revisions.Single().SIZE)
    End Function

    <Test>
    Public Sub QueryStr_EncodesAndDropsEmptyValues()
        Dim q = ZhOutilities.QueryStr(New Dictionary(Of String, String) From {{"users_list", "a@x.com,b@x.com"}, {"parent_id", Nothing}, {"file_id", "d 1"}})
        Assert.AreEqual("users_list=a%40x.com%2Cb%40x.com&file_id=d+1", q)
    End Sub

    <Test>
    Public Async Function UrlPostParams_JoinsListsAndDropsNothing() As Task
        Dim body = Z.UrlPostParams("response", Z.ResponseStyle.Xml, "folderid", Nothing, "files", New List(Of String) From {"d1", "d2"})
        Assert.AreEqual("response=Xml&files=d1%2Cd2", Await body.ReadAsStringAsync())
    End Function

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
