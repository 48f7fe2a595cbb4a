Imports System.IO
Imports System.Net.Http
Imports GettSDK.JSON

''' <summary>
''' 011's Ge.tt client against the stand-in (http_proxy/https_proxy point at it).
''' </summary>
<TestFixture>
Public Class GettTests
    Private Shared Function SignIn(Optional email As String = Nothing) As JSON_Get1DayToken
        Return GetToken.Get1DayToken(If(email, "u" & Guid.NewGuid().ToString("N").Substring(0, 8) & "@example.org"), "secret", "key-1").Result
    End Function

    Private Shared Function NewClient() As GClient
        Dim t = SignIn()
        Return New GClient(t.accesstoken, t.refreshtoken)
    End Function

    Private Shared Function Fetch(url As String) As String
        Using c As New HttpClient
            Return c.GetStringAsync(url).Result
        End Using
    End Function

    <Test>
    Public Sub Get1DayToken_ThenWrongPasswordOrNoKey_Nothing()
        Dim email = "ann" & Guid.NewGuid().ToString("N").Substring(0, 6) & "@example.org"
        Dim t = SignIn(email)
        Assert.IsNotEmpty(t.accesstoken)
        Assert.IsNotEmpty(t.refreshtoken)
        Assert.AreEqual(email, t.user.email)
        Assert.IsNull(GetToken.Get1DayToken(email, "wrong", "key-1").Result)
        Assert.IsNull(GetToken.Get1DayToken(email, "secret", "").Result)
    End Sub

    <Test>
    Public Sub UserInfo_OfTheTokensUser_BadTokenThrowsServiceMessage()
        Dim t = SignIn()
        Dim info = New GClient(t.accesstoken, t.refreshtoken).UserInfo().Result
        Assert.AreEqual(t.user.email, info.email)
        Dim ex = Assert.Throws(Of AggregateException)(Sub() Call New GClient("nope", Nothing).UserInfo().Wait())
        Assert.IsInstanceOf(Of GettException)(ex.InnerException)
        Assert.AreEqual("invalid accesstoken", ex.InnerException.Message)
    End Sub

    <Test>
    Public Sub ShareName_SameShareEachTime()
        Dim g = NewClient()
        Dim a = g.GET_GetShareName().Result.name
        Assert.IsNotEmpty(a)
        Assert.AreEqual(a, g.GET_GetShareName().Result.name)
        Assert.AreNotEqual(a, NewClient().GET_GetShareName().Result.name, "another user has another share")
    End Sub

    <Test>
    Public Sub UploadPathStreamBytes_ThenList()
        Dim g = NewClient()
        Dim dir = Path.Combine(Path.GetTempPath(), "gett_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        File.WriteAllText(Path.Combine(dir, "one.txt"), "first file")
        Dim reports As New List(Of ReportStatus)
        Dim r1 = g.Upload(dir, GClient.UploadTypes.FilePath, "one.txt", New SyncProgress(reports)).Result
        Assert.IsTrue(r1.file_uploaded)
        Assert.IsTrue(reports.Last.Finished)
        Using s As New MemoryStream(Text.Encoding.UTF8.GetBytes("second file"))
            Assert.IsTrue(g.Upload(s, GClient.UploadTypes.Stream, "two.txt").Result.file_uploaded)
        End Using
        Dim r3 = g.Upload(Text.Encoding.UTF8.GetBytes("third"), GClient.UploadTypes.BytesArry, "three.bin").Result
        Assert.AreEqual("third", Fetch(r3.getUrl))
        Dim files = g.ListFiles().Result
        CollectionAssert.AreEqual({"one.txt", "two.txt", "three.bin"}, files.Select(Function(f) f.filename).ToArray)
        Assert.AreEqual("second file", Fetch(files(1).getUrl))
        Assert.AreEqual(10L, files(0).size)
        Directory.Delete(dir, True)
    End Sub

    <Test>
    Public Sub Upload_NameWithoutExtensionOrWrongObject_Throws()
        Dim g = NewClient()
        Dim ex = Assert.Throws(Of AggregateException)(Sub() g.Upload(New MemoryStream({1}), GClient.UploadTypes.Stream, "noext").Wait())
        Assert.AreEqual("Invalid File Name", ex.InnerException.Message)
        ex = Assert.Throws(Of AggregateException)(Sub() g.Upload("text", GClient.UploadTypes.BytesArry, "a.bin").Wait())
        Assert.IsInstanceOf(Of GettException)(ex.InnerException)
        Assert.AreEqual(0, g.ListFiles().Result.Count)
    End Sub

    <Test>
    Public Sub Upload2Me_StreamAsTheProgramExports()
        Dim g = NewClient()
        Using s As New MemoryStream(Text.Encoding.UTF8.GetBytes("exported"))
            Assert.IsTrue(g.Upload2Me(s, "page.html", Nothing, Threading.CancellationToken.None).Result)
        End Using
        Assert.AreEqual("exported", Fetch(g.ListFiles().Result.Single.getUrl))
    End Sub

    <Test>
    Public Sub RenewToken_NewTokenWorks_BadRefreshThrows()
        Dim g = NewClient()
        Dim share = g.GET_GetShareName().Result.name
        Dim t = g.RenewToken().Result
        Assert.AreNotEqual(g.AccessToken, t.accesstoken)
        Assert.AreEqual(share, New GClient(t.accesstoken, t.refreshtoken).GET_GetShareName().Result.name)
        Dim ex = Assert.Throws(Of AggregateException)(Sub() Call New GClient(Nothing, "bad").RenewToken().Wait())
        Assert.AreEqual("invalid refreshtoken", ex.InnerException.Message)
    End Sub

    Private Class SyncProgress
        Implements IProgress(Of ReportStatus)
        Private ReadOnly list As List(Of ReportStatus)
        Sub New(l As List(Of ReportStatus))
            list = l
        End Sub
        Public Sub Report(value As ReportStatus) Implements IProgress(Of ReportStatus).Report
            SyncLock list
                list.Add(value)
            End SyncLock
        End Sub
    End Class
End Class
