' Runs 005's proxy calls through the stand-in web services (proxy variables exported, see test.sh).
Imports SolriRio
Imports SolriRio.Enum

<TestFixture>
Public Class ProxyTests

    <Test>
    Public Sub GetProxy_FromEachProvider_GivesDifferentProxies()
        Dim g1 = GimmeProxy.GET_ProxyFromGimmeProxy().Result
        Dim g2 = GimmeProxy.GET_ProxyFromGimmeProxy().Result
        Assert.AreEqual(g1.ip & ":" & g1.port, g1.ipPort)
        Assert.AreEqual(g1.ipPort, CStr(g1.JSON("ipPort")))
        Assert.AreNotEqual(g1.ipPort, g2.ipPort)

        Dim p1 = GetProxyList.GET_ProxyFromGetProxyList().Result
        Dim p2 = GetProxyList.GET_ProxyFromGetProxyList().Result
        Assert.That(Net.IPAddress.TryParse(p1.ip, Nothing))
        Assert.Greater(p1.port, 0)
        Assert.AreNotEqual(p1.ip & ":" & p1.port, p2.ip & ":" & p2.port)
    End Sub

    <Test>
    Public Sub ProxyListDownload_ForCountryAndType_ReadsEachLine()
        Dim us = ProxyListDownload.ProxyListDownload(EnumProxyProvider.US, EnumProxyType.http).Result
        Dim de = ProxyListDownload.ProxyListDownload(EnumProxyProvider.DE, EnumProxyType.socks5, EnumProxyAnon.Elite).Result
        Assert.GreaterOrEqual(us.Count, 2)
        Assert.GreaterOrEqual(de.Count, 2)
        ' The service answers CRLF lines: no port may keep a CR.
        For Each p In us.Concat(de)
            Assert.That(Net.IPAddress.TryParse(p.ip, Nothing), p.ip)
            StringAssert.IsMatch("^[0-9]+$", p.port)
        Next
        CollectionAssert.IsEmpty(us.Select(Function(p) p.ip).Intersect(de.Select(Function(p) p.ip)))
        ' A listed proxy is known to ip2proxy; a bad address is refused.
        Assert.AreEqual("YES", ip2proxy.Post_CheckProxyStatus(us(0).ip).Result.isProxy)
        Assert.AreEqual("NO", ip2proxy.Post_CheckProxyStatus("192.0.2.1").Result.isProxy)
        Assert.AreEqual("INVALID IP ADDRESS", ip2proxy.Post_CheckProxyStatus("300.1.1").Result.response)
    End Sub

    <Test>
    Public Sub CheckProxy_LiveAndDead()
        ' The stand-in is itself a proxy listening on the port of http_proxy: it is live.
        Dim port = New Uri(Environment.GetEnvironmentVariable("http_proxy")).Port.ToString()
        Dim live = ProxyCheck.checkProxy("127.0.0.1", port).Result
        Dim dead = ProxyCheck.checkProxy("127.0.0.1", "1").Result
        Assert.AreEqual("ok", live.status)
        Assert.AreEqual("yes", live._1852824918.proxy)
        Assert.AreEqual("no", dead._1852824918.proxy)
        Dim bad = ProxyCheck.checkProxy("127.0.0.1", "99999").Result
        Assert.AreEqual("error", bad.status)
        Assert.IsNull(bad._1852824918)
    End Sub

    <Test>
    Public Sub AsQueryString_DropsEmptyValuesAndEncodes()
        Dim q As New Dictionary(Of String, String) From {{"type", ""}, {"anon", "a b"}, {"country", "US&x"}}
        Assert.AreEqual("anon=a+b&country=US%26x", rOyutilities.AsQueryString(q))
    End Sub

End Class
