Imports System.IO
Imports System.Threading
Imports ImageshackSDK
Imports ImageshackSDK.JSON

' Runs the jobs of 013 through HClient against the stand-in (api.imageshack.com, reached through
' https_proxy). Each test signs in as its own user.
<TestFixture>
Public Class HClientTests

    Private Class Collect
        Implements IProgress(Of ReportStatus)
        Public ReadOnly Reports As New List(Of ReportStatus)
        Public Sub Report(value As ReportStatus) Implements IProgress(Of ReportStatus).Report
            SyncLock Reports
                Reports.Add(value)
            End SyncLock
        End Sub
    End Class

    Private Shared Function NewUser() As String
        Return "user" & Guid.NewGuid().ToString("N").Substring(0, 10)
    End Function

    Private Shared Async Function SignIn(user As String) As Task(Of HClient)
        Dim auth = Await Get_Token.GET_AuthToken(user, "secret")
        Return New HClient("test-api-key", auth.result.auth_token)
    End Function

    Private Shared Async Function Upload(c As HClient, name As String, size As Integer, Optional progress As IProgress(Of ReportStatus) = Nothing) As Task(Of JSON_Image)
        Dim config As New HClient.UploadImageConfig With {.ImageStream = New MemoryStream(New Byte(size - 1) {}), .ImageName = name}
        Return (Await c.UploadLocal(config, HClient.SentType.Stream, progress)).result.images.Single()
    End Function

    <Test>
    Public Async Function LogIn_GivesAToken_AndAWrongPasswordGivesTheError() As Task
        Dim user = NewUser()
        Dim auth = Await Get_Token.GET_AuthToken(user, "secret")
        Assert.IsTrue(auth.success)
        Assert.AreEqual(user, auth.result.username)
        Assert.IsNotEmpty(auth.result.auth_token)
        Dim wrong = Await Get_Token.GET_AuthToken(user, "other")
        Assert.IsFalse(wrong.success)
        Assert.AreEqual("Wrong username or password", wrong._error.error_message)
    End Function

    <Test>
    Public Async Function UploadTwoImages_FromAFileAndAStream_AndNotWithABadToken() As Task
        Dim user = NewUser()
        Dim c = Await SignIn(user)
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), user & ".png")
        File.WriteAllBytes(path, New Byte(1999) {})
        Dim progress As New Collect
        Dim first = Await c.UploadLocal(New HClient.UploadImageConfig With {.ImagePath = path}, HClient.SentType.File, progress)
        File.Delete(path)
        Dim second = Await Upload(c, "two.jpg", 500)
        Assert.AreEqual(user & ".png", first.result.images(0).original_filename)
        Assert.AreEqual(2000, first.result.images(0).filesize)
        Assert.AreEqual(500, second.filesize)
        Assert.AreEqual(2500, (Await c.UserUsage(user, ShowPrivateImagesInCounter:=True)).result.space_used)
        Assert.IsTrue(progress.Reports.Last().Finished)
        c.AuthToken = "not-a-token"
        Dim ex = Assert.ThrowsAsync(Of ImageshackException)(Function() Upload(c, "x.jpg", 10))
        Assert.AreEqual("Invalid auth token", ex.Message)
    End Function

    <Test>
    Public Async Function Metadata_OfOneAndOfSeveralImages_AndAMissingOne() As Task
        Dim c = Await SignIn(NewUser())
        Dim a = Await Upload(c, "a.jpg", 10)
        Dim b = Await Upload(c, "b.jpg", 20)
        Dim one = Await c.ImageMetadata(a.id)
        Assert.AreEqual("a.jpg", one.TheImg.filename)
        Dim several = Await c.MultipleImagesMetadata(New List(Of String) From {a.id, b.id, "missing"})
        Assert.AreEqual(2, several.result.passed)
        Assert.AreEqual(1, several.result.failed)
        Assert.AreEqual(20, several.result.images(b.id).filesize)
        Assert.ThrowsAsync(Of ImageshackException)(Function() c.ImageMetadata("missing"))
    End Function

    <Test>
    Public Async Function TagThem_OneAndSeveral_AndNotWithoutTags() As Task
        Dim c = Await SignIn(NewUser())
        Dim a = Await Upload(c, "a.jpg", 10)
        Dim b = Await Upload(c, "b.jpg", 10)
        Dim tagged = Await c.TagImage(a.id, New List(Of String) From {"sun"})
        CollectionAssert.AreEqual({"sun"}, CType(tagged.result.tags, JArray).Select(Function(t) CStr(t)))
        Dim both = Await c.TagImages(New List(Of String) From {a.id, b.id}, New List(Of String) From {"sea"})
        Assert.AreEqual(2, both.result.passed)
        CollectionAssert.AreEqual({"sun", "sea"}, CType((Await c.ImageMetadata(a.id)).TheImg.tags, JArray).Select(Function(t) CStr(t)))
        Assert.ThrowsAsync(Of ImageshackException)(Function() c.TagImage(b.id, New List(Of String)))
    End Function

    <Test>
    Public Async Function ListMyImages_AndNotOfAnUnknownUser() As Task
        Dim user = NewUser()
        Dim c = Await SignIn(user)
        Dim a = Await Upload(c, "a.jpg", 10)
        Dim b = Await Upload(c, "b.jpg", 10)
        Dim list = Await c.ListAllImages(user)
        CollectionAssert.AreEquivalent({a.id, b.id}, list.result.images.Select(Function(i) i.id))
        Assert.AreEqual(2, list.result.total)
        Assert.ThrowsAsync(Of ImageshackException)(Function() c.ListAllImages("nobody-" & user))
    End Function

    <Test>
    Public Async Function CreateAnAlbum_WithImages_AndNotWithoutATitle() As Task
        Dim user = NewUser()
        Dim c = Await SignIn(user)
        Dim a = Await Upload(c, "a.jpg", 10)
        Dim created = Await c.CreateAlbum("Holiday", "by the sea", True, New List(Of String) From {a.id})
        Assert.AreEqual("Holiday", created.result.title)
        Dim album = Await c.ListAlbum(created.result.id)
        Assert.AreEqual(a.id, album.result.images.Single().id)
        Assert.AreEqual(1, (Await c.ListAllAlbums(user)).result.total)
        Dim ex = Assert.ThrowsAsync(Of ImageshackException)(Function() c.CreateAlbum(""))
        Assert.AreEqual("title is required", ex.Message)
    End Function

    <Test>
    Public Async Function AddAndMoveImages_BetweenAlbums_AndNotAMissingImage() As Task
        Dim c = Await SignIn(NewUser())
        Dim a = Await Upload(c, "a.jpg", 10)
        Dim b = Await Upload(c, "b.jpg", 10)
        Dim first = (Await c.CreateAlbum("First")).result.id
        Dim second = (Await c.CreateAlbum("Second")).result.id
        Await c.AddImageToAlbum(first, a.id)
        Await c.AddImageToAlbum(first, b.id)
        Assert.AreEqual(2, (Await c.ListAlbum(first)).result.images.Count)
        Dim moved = Await c.MoveImagesToAlbum(second, New List(Of String) From {b.id})
        Assert.AreEqual(b.id, moved.result.images.Single().id)
        Assert.AreEqual(a.id, (Await c.ListAlbum(first)).result.images.Single().id)
        Assert.ThrowsAsync(Of ImageshackException)(Function() c.MoveImagesToAlbum(second, New List(Of String) From {"missing"}))
    End Function

    <Test>
    Public Async Function EditAndDeleteAlbums_AndAMissingAlbumIsAnError() As Task
        Dim c = Await SignIn(NewUser())
        Dim first = (Await c.CreateAlbum("Draft")).result.id
        Dim second = (Await c.CreateAlbum("Other")).result.id
        Dim edited = Await c.EditAlbum(first, "Final", "done", False)
        Assert.AreEqual("Final", edited.result.title)
        Assert.AreEqual("done", (Await c.ListAlbum(first)).result.description)
        Assert.IsTrue((Await c.DeleteAlbum(first)).result)
        Assert.ThrowsAsync(Of ImageshackException)(Function() c.ListAlbum(first))
        Dim many = Await c.DeleteMultipleAlbums(New List(Of String) From {second, first})
        Assert.AreEqual(1, many.result.passed)
        Assert.AreEqual(1, many.result.failed)
        Assert.AreEqual(0, (Await c.ListRootAlbums()).result.total)
    End Function

    <Test>
    Public Async Function UserInfo_WithTheLatestImages_AndNotOfAnUnknownUser() As Task
        Dim user = NewUser()
        Dim c = Await SignIn(user)
        Await Upload(c, "a.jpg", 10)
        Dim b = Await Upload(c, "b.jpg", 10)
        Dim info = Await c.UserInfo(user, 1)
        Assert.AreEqual(user, info.result.username)
        Assert.AreEqual(b.id, info.result.latest_images.Single().id)
        Dim ex = Assert.ThrowsAsync(Of ImageshackException)(Function() c.UserInfo("nobody-" & user))
        StringAssert.Contains("not found", ex.Message)
    End Function

    <Test>
    Public Async Function TagsAndUsage_AreCountedFromTheImages() As Task
        Dim user = NewUser()
        Dim c = Await SignIn(user)
        Dim a = Await Upload(c, "a.jpg", 100)
        Dim b = Await Upload(c, "b.jpg", 50)
        Await c.TagImages(New List(Of String) From {a.id, b.id}, New List(Of String) From {"sea", "boat"})
        Await c.TagImage(a.id, New List(Of String) From {"sun"})
        Dim tags = Await c.UserTags(user)
        CollectionAssert.AreEqual({"boat", "sea", "sun"}, tags.result.tags.Select(Function(t) t.tag))
        Assert.AreEqual(2, tags.result.tags(1).total)
        Dim desc = Await c.UserTags(user, Sort:=IMSutilities.Sort.desc)
        Assert.AreEqual("sun", desc.result.tags(0).tag)
        Await c.CreateAlbum("Empty")
        Dim usage = Await c.UserUsage(user)
        Assert.AreEqual(150, usage.result.space_used)
        Assert.AreEqual(2, usage.result.images_count)
        Assert.AreEqual(0, usage.result.albums_count)
    End Function

    <Test>
    Public Sub QueryString_SkipsEmptyValuesAndEncodes()
        Dim q = IMSutilities.AsQueryString(New Dictionary(Of String, String) From {{"auth_token", "t k"}, {"album", Nothing}, {"tags", "a,b"}})
        Assert.AreEqual("?auth_token=t+k&tags=a%2Cb", q)
        Assert.AreEqual("", IMSutilities.AsQueryString(New Dictionary(Of String, String)))
    End Sub

End Class
