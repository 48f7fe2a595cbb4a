' Runs 014's anonymous image upload through the stand-in web services (proxy variables exported, see test.sh).
Imports ImgurSDK
Imports ImgurSDK.Enumerators

<TestFixture>
Public Class UploadTests

    ''' <summary>A small PNG of the given size, made with System.Drawing.</summary>
    Private Shared Function Png(width As Integer, height As Integer) As Byte()
        Using bmp As New Drawing.Bitmap(width, height), ms As New MemoryStream()
            bmp.Save(ms, Drawing.Imaging.ImageFormat.Png)
            Return ms.ToArray()
        End Using
    End Function

    <Test>
    Public Sub UploadImage_FileAndBytes_LinksServeTheImages()
        Dim first = Path.Combine(Path.GetTempPath(), "imgur-test-" & Guid.NewGuid().ToString("N") & ".png")
        File.WriteAllBytes(first, Png(3, 2))
        Dim second = Png(5, 4)

        Dim a = Upload.UploadImage(first, UploadType.File, "first.png", "client-123", "A title").Result
        Dim b = Upload.UploadImage(second, UploadType.Byte, "second.png", "client-123").Result
        Assert.IsTrue(a.success)
        Assert.IsTrue(b.success)
        Assert.AreEqual("A title", a.data.title)
        Assert.AreEqual({3, 2}, {a.data.width, a.data.height})
        Assert.AreEqual({5, 4}, {b.data.width, b.data.height})
        Assert.AreNotEqual(a.data.link, b.data.link)
        Using web As New Net.WebClient()
            CollectionAssert.AreEqual(File.ReadAllBytes(first), web.DownloadData(a.data.link))
            CollectionAssert.AreEqual(second, web.DownloadData(b.data.link))
        End Using
    End Sub

    <Test>
    Public Sub UploadImage_MissingClientIdOrNoImage_ReadsTheErrorReply()
        Dim noId = Upload.UploadImage(Png(2, 2), UploadType.Byte, "x.png", "").Result
        Assert.IsFalse(noId.success)
        Assert.AreEqual(401, noId.status)
        Assert.AreEqual("Authentication required", noId.data.error)
        Assert.IsNull(noId.data.link)

        Dim notImage = Upload.UploadImage(Text.Encoding.UTF8.GetBytes("no image"), UploadType.Byte, "x.png", "client-123").Result
        Assert.IsFalse(notImage.success)
        Assert.AreEqual(400, notImage.status)
    End Sub

End Class
