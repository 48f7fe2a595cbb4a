Imports System.IO
Imports ConvertioSDK.JSON

''' <summary>
''' 003's Convertio client against the stand-in (http_proxy/https_proxy point at it), through ICioClient
''' as the program's screens use it.
''' </summary>
<TestFixture>
Public Class ConvertioTests
    Private Shared Function NewClient() As ICioClient
        Return New CioClient("key-" & Guid.NewGuid().ToString("N"))
    End Function

    ''' <summary>Polls the status until the conversion reports finish.</summary>
    Private Shared Function WaitFinished(cio As ICioClient, id As String) As JSON_GetStatusOfConversion
        For i = 1 To 10
            Dim st = cio.GetStatusOfConversion(id).Result
            If st.ConvertStatus = JSON_GetStatusOfConversion_Data.StepEnum.finish Then Return st
            Assert.IsNull(st.ImageUrl, "no link before finish")
        Next
        Assert.Fail("conversion did not finish")
        Return Nothing
    End Function

    Private Shared Function Bytes(s As Stream) As Byte()
        Using ms As New MemoryStream
            s.CopyTo(ms)
            Return ms.ToArray()
        End Using
    End Function

    <Test>
    Public Sub TwoWebPagesToImages_PollThenDownloadAsStream()
        Dim cio = NewClient()
        Dim a = cio.WebPageUrl2Img("https://example.org/a", "a.html", CioClient.outputformatEnum.png).Result
        Dim b = cio.WebPageUrl2Img("https://example.org/b", "b.html", CioClient.outputformatEnum.jpg).Result
        Assert.AreNotEqual(a.JobID, b.JobID)
        Dim png = Bytes(cio.DownloadFileAsStream(WaitFinished(cio, a.JobID).ImageUrl).Result)
        CollectionAssert.AreEqual({&H89, &H50, &H4E, &H47}, png.Take(4).ToArray())
        Dim stB = WaitFinished(cio, b.JobID)
        Dim jpg = Bytes(cio.DownloadFileAsStream(stB.ImageUrl).Result)
        CollectionAssert.AreEqual({&HFF, &HD8}, jpg.Take(2).ToArray())
    End Sub

    <Test>
    Public Sub HtmlFileAndHtmlString_ToPdf_Base64AndStream()
        Dim cio = NewClient()
        Dim f = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".html")
        File.WriteAllText(f, "<html><body><h1>From a file</h1></body></html>")
        Dim reports As New List(Of ReportStatus)
        Dim one = cio.HTML2PDF(f, "page.html", New SyncProgress(reports)).Result
        Dim two = cio.HtmlCode2PDF("<p>From a string</p>", "code.html").Result
        Assert.IsTrue(reports.Last.Finished)
        WaitFinished(cio, one.JobID)
        WaitFinished(cio, two.JobID)
        Dim pdf1 = Text.Encoding.ASCII.GetString(Convert.FromBase64String(cio.GetConversionAsBase64(one.JobID).Result.Base64))
        StringAssert.StartsWith("%PDF", pdf1)
        StringAssert.Contains("(From a file)", pdf1)
        Dim pdf2 = Text.Encoding.ASCII.GetString(Bytes(cio.GetConversionAsBytesStream(two.JobID).Result.BytesStream))
        StringAssert.Contains("(From a string)", pdf2)
        File.Delete(f)
    End Sub

    <Test>
    Public Sub DownloadImageFile_ToFolder()
        Dim cio = NewClient()
        Dim id = cio.StartNewConversion("https://example.org/c", "c.html", CioClient.outputformatEnum.bmp).Result.JobID
        Dim dir = Path.Combine(Path.GetTempPath(), "cio_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim reports As New List(Of ReportStatus)
        cio.DownloadImageFile(WaitFinished(cio, id).ImageUrl, dir, "c.bmp", New SyncProgress(reports)).Wait()
        Dim saved = File.ReadAllBytes(Path.Combine(dir, "c.bmp"))
        Assert.AreEqual("BM", Text.Encoding.ASCII.GetString(saved, 0, 2))
        Assert.AreEqual(saved.Length.ToString, reports.Last.TotalBytes)
        Directory.Delete(dir, True)
    End Sub

    <Test>
    Public Sub ListAllConversions_ByStatusAndLimit()
        Dim cio = NewClient()
        Dim done = cio.HtmlCode2PDF("<p>x</p>", "x.html").Result.JobID
        Dim waiting = cio.HtmlCode2PDF("<p>y</p>", "y.html").Result.JobID
        cio.WebPageUrl2Img("https://example.org/z", "z.html", CioClient.outputformatEnum.gif).Wait()
        WaitFinished(cio, done)
        Assert.AreEqual(3, cio.ListAllConversions(CioClient.statusEnum.all, 10).Result.ConversionList.Count)
        Assert.AreEqual(2, cio.ListAllConversions(CioClient.statusEnum.all, 2).Result.ConversionList.Count)
        Dim fin = cio.ListAllConversions(CioClient.statusEnum.finished, 10).Result.ConversionList
        Assert.AreEqual(done, fin.Single.id)
        Assert.AreEqual("x.pdf", fin.Single.filename)
    End Sub

    <Test>
    Public Sub UnknownIdAndBadKey_ThrowServiceError()
        Dim cio = NewClient()
        Dim ex = Assert.Throws(Of AggregateException)(Sub() cio.GetStatusOfConversion("0000").Wait())
        Assert.IsInstanceOf(Of ConvertioException)(ex.InnerException)
        Assert.AreEqual("No conversion with this ID", ex.InnerException.Message)
        ex = Assert.Throws(Of AggregateException)(Sub() cio.GetConversionAsBase64("0000").Wait())
        Assert.AreEqual("No conversion with this ID", ex.InnerException.Message)
        ex = Assert.Throws(Of AggregateException)(Sub() Call New CioClient("").HtmlCode2PDF("<p>a</p>", "a.html").Wait())
        Assert.AreEqual("This API Key is invalid", ex.InnerException.Message)
    End Sub

    <Test>
    Public Sub Download_BeforeFinish_IsRefused()
        Dim cio = NewClient()
        Dim id = cio.HtmlCode2PDF("<p>a</p>", "a.html").Result.JobID
        Dim ex = Assert.Throws(Of AggregateException)(Sub() cio.GetConversionAsBase64(id).Wait())
        Assert.AreEqual("Conversion is not finished", ex.InnerException.Message)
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
