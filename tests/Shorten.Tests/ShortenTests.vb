' Runs 019's shortener calls through the stand-in web services (proxy variables exported, see test.sh).
Imports ShortenSDK
Imports ShortenSDK.JSON

<TestFixture>
Public Class ShortenTests

    ''' <summary>Fetches a short link without following it and answers where it redirects.</summary>
    Private Shared Function RedirectOf(link As String) As String
        Dim req = DirectCast(WebRequest.Create(link), HttpWebRequest)
        req.AllowAutoRedirect = False
        Using resp = DirectCast(req.GetResponse(), HttpWebResponse)
            Assert.AreEqual(HttpStatusCode.MovedPermanently, resp.StatusCode, link)
            Return resp.Headers("Location")
        End Using
    End Function

    <Test>
    Public Sub Shorten_UrlsThroughSeveralServices_ShortLinksRedirectToThem()
        Dim client As IClient = New SClient
        Dim isgd = client.Shorten("https://example.org/page?a=1&b=2", SClient.ShortenEnum.IsGd).Result
        Dim teknik = client.Shorten("http://example.com/other", SClient.ShortenEnum.Teknik).Result
        Dim twogp = client.Shorten("https://example.net/third", SClient.ShortenEnum.TwoGP).Result

        StringAssert.StartsWith("https://is.gd/", isgd)
        StringAssert.StartsWith("https://t.ekn.io/", teknik)
        StringAssert.StartsWith("http://2.gp/", twogp)
        Assert.AreEqual("https://example.org/page?a=1&b=2", RedirectOf(isgd))
        Assert.AreEqual("http://example.com/other", RedirectOf(teknik))
        Assert.AreEqual("https://example.net/third", RedirectOf(twogp))
    End Sub

    <Test>
    Public Sub Shorten_EmptyUrl_GivesNoLinkAndTheServiceError()
        Dim client As New SClient
        Assert.IsNull(client.Shorten("", SClient.ShortenEnum.Vgd).Result)
        Dim reply = client.ShortenViaIsgd("").Result
        Assert.IsFalse(reply.Success)
        Assert.AreEqual(1, reply._ErrorCode)
        StringAssert.Contains("specify a URL", reply._ErrorMessage)
    End Sub

    <Test>
    Public Sub SynchronousApis_ShortenAndRefuseATakenCustomName()
        Dim name = "t" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim isgd As New IsgdShortenerApi()
        Dim first = isgd.Shorten("https://example.org/one", name)
        Assert.AreEqual("https://is.gd/" & name, first.shorturl)
        Assert.AreEqual("https://example.org/one", RedirectOf(first.shorturl))
        Dim taken = isgd.Shorten("https://example.org/two", name)
        Assert.IsNull(taken.shorturl)
        Assert.AreEqual(2, taken._ErrorCode)

        Dim teknik = New TeknikShortenerApi().Shorten("https://example.org/teknik", name)
        Assert.AreEqual("https://example.org/teknik", teknik.result.originalUrl)
        Assert.AreEqual("https://example.org/teknik", RedirectOf(teknik.result.shortUrl))

        Dim twogp = New TwoGPshortenerApi("key", "token").Shorten("https://example.org/twogp", name, "a description")
        Assert.AreEqual("http://2.gp/" & name, twogp.url)
        Assert.AreEqual("https://example.org/twogp", RedirectOf(twogp.url))
        Dim bad = New TwoGPshortenerApi("key", "token").Shorten("not a url", "", "")
        Assert.IsNull(bad.url)
        Assert.IsNotNull(bad.error.message)
    End Sub

    <Test>
    Public Sub KeyedServices_ReadTheirErrorReplies()
        Dim client As New SClient
        Dim bitly = client.BitLy("https://example.org/b").Result
        Assert.AreEqual("INVALID_ACCESS_TOKEN", bitly.status_txt)
        Assert.IsNull(bitly.data)
        Dim rebrandly = client.Rebrandly("https://example.org/r", "").Result
        Assert.IsFalse(rebrandly.Success)
        Assert.AreEqual("Unauthorized", rebrandly.message)
        Dim tinycc = client.TinyCC("https://example.org/t", "key", "").Result
        Assert.IsFalse(tinycc.Success)
        Assert.IsNull(tinycc.short_url)

        Assert.AreEqual("https://example.org/r", RedirectOf("https://" & client.Rebrandly("https://example.org/r", "k").Result.shortUrl))
    End Sub

End Class
