' Stand-in for the free-proxy services that 005_SolriRio calls: gimmeproxy.com, api.getproxylist.com,
' proxy-list.download (lists by country, type and anonymity), checkerproxy.net (live check) and
' www.ip2proxy.com (is this address a proxy). The lists are computed from the query (the same query gives
' the same list); the proxies handed out are remembered, so ip2proxy knows them; checkerproxy reports a
' proxy live when a TCP connection to its address and port opens.
Imports System.Net.Sockets

Namespace Services.Proxies
    Public Class ProxiesService
        Implements IService

        Private Shared ReadOnly Countries As String() = {"US", "GB", "DE", "FR", "NL", "CA", "RU", "BR"}
        Private Shared ReadOnly Types As String() = {"http", "https", "socks4", "socks5"}
        Private Shared ReadOnly Anons As String() = {"transparent", "anonymous", "elite"}
        ' ip:port -> country|type|anon of every proxy handed out
        Private Shared ReadOnly Known As New Dictionary(Of String, String)
        Private Shared Served As Integer

        Public ReadOnly Property Hosts As String() Implements IService.Hosts
            Get
                Return {"gimmeproxy.com", "api.getproxylist.com", "proxy-list.download", "www.proxy-list.download", "checkerproxy.net", "www.ip2proxy.com"}
            End Get
        End Property

        ''' <summary>The proxies of one country, type and anonymity: computed from them, 2 to 5 entries.</summary>
        Private Shared Function ListFor(country As String, type As String, anon As String) As List(Of String)
            Dim key = country.ToUpperInvariant() & "|" & type.ToLowerInvariant() & "|" & anon.ToLowerInvariant()
            Dim seed = 17
            For Each c In key
                seed = (seed * 31 + AscW(c)) And &HFFFFFF
            Next
            Dim rnd As New Random(seed)
            Dim list As New List(Of String)
            For i = 1 To 2 + rnd.Next(4)
                Dim entry = (Array.IndexOf(Countries, country.ToUpperInvariant()) * 20 + 11) & "." & rnd.Next(256) & "." & rnd.Next(256) & "." & (1 + rnd.Next(254)) & ":" & {80, 1080, 3128, 8080, 8888}(rnd.Next(5))
                list.Add(entry)
                Known(entry) = key
            Next
            Return list
        End Function

        ''' <summary>The next proxy for the filters given (any when empty): country, type, anon, ip, port.</summary>
        Private Shared Function NextProxy(country As String, type As String, anon As String) As String()
            Served += 1
            country = If(String.IsNullOrEmpty(country), Countries(Served Mod Countries.Length), country.ToUpperInvariant())
            type = If(String.IsNullOrEmpty(type), Types(Served Mod 2), type.ToLowerInvariant())
            anon = If(String.IsNullOrEmpty(anon), Anons(Served Mod Anons.Length), anon.ToLowerInvariant())
            If Not Countries.Contains(country) OrElse Not Types.Contains(type) OrElse Not Anons.Contains(anon) Then Return Nothing
            Dim list = ListFor(country, type, anon)
            Dim ipPort = list(Served Mod list.Count).Split(":"c)
            Return {country, type, anon, ipPort(0), ipPort(1)}
        End Function

        Private Shared Function IsLive(ip As String, port As Integer) As Boolean
            Try
                Using c As New TcpClient()
                    Return c.ConnectAsync(ip, port).Wait(1500) AndAlso c.Connected
                End Using
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Function Handle(req As StubRequest) As StubResponse Implements IService.Handle
            Dim path = req.Path.TrimEnd("/"c)
            Select Case req.Host
                Case "gimmeproxy.com"
                    If path <> "/api/getProxy" Then Return Nothing
                    Dim anonLevel = req.Field("anonymityLevel")
                    Dim p = NextProxy(req.Field("country"), req.Field("protocol"), If(anonLevel Is Nothing, Nothing, If(anonLevel = "1", "elite", "transparent")))
                    If p Is Nothing Then Return StubResponse.Json(New JObject From {{"status_code", 404}, {"status_message", "Not found."}}, 404)
                    Return StubResponse.Json(New JObject From {
                        {"supportsHttps", p(1) = "https"}, {"protocol", p(1)}, {"ip", p(3)}, {"port", p(4)}, {"get", True}, {"post", True},
                        {"cookies", True}, {"referer", True}, {"user-agent", True}, {"anonymityLevel", If(p(2) = "transparent", 0, 1)},
                        {"websites", New JObject From {{"example", True}, {"google", False}, {"amazon", True}, {"yelp", False}, {"google_maps", False}}},
                        {"country", p(0)}, {"tsChecked", CInt((DateTime.UtcNow - New DateTime(1970, 1, 1)).TotalSeconds)},
                        {"curl", p(1) & "://" & p(3) & ":" & p(4)}, {"ipPort", p(3) & ":" & p(4)}, {"type", p(1)}, {"speed", 1.5}, {"otherProtocols", New JObject()}})

                Case "api.getproxylist.com"
                    If path <> "/proxy" Then Return Nothing
                    Dim p = NextProxy(req.Field("country"), If(req.Field("protocol[]"), req.Field("protocol")), If(req.Field("anonymity[]"), req.Field("anonymity")))
                    If p Is Nothing Then Return StubResponse.Json(New JObject From {{"error", "There are no proxies matching your request."}}, 404)
                    Return StubResponse.Json(New JObject From {
                        {"_links", New JObject From {{"_self", "/proxy"}, {"_parent", "/"}}}, {"ip", p(3)}, {"port", CInt(p(4))}, {"protocol", p(1)},
                        {"anonymity", p(2)}, {"lastTested", DateTime.UtcNow.ToString("yyyy-MM-dd HH:mm:ss")}, {"allowsRefererHeader", True},
                        {"allowsUserAgentHeader", True}, {"allowsCustomHeaders", True}, {"allowsCookies", True}, {"allowsPost", True},
                        {"allowsHttps", p(1) = "https"}, {"country", p(0)}, {"connectTime", "0.5"}, {"downloadSpeed", "120"}, {"secondsToFirstByte", "0.6"}, {"uptime", "99"}})

                Case "proxy-list.download", "www.proxy-list.download"
                    If path <> "/api/v1/get" Then Return Nothing
                    Dim country = If(req.Field("country"), ""), type = If(req.Field("type"), ""), anon = If(req.Field("anon"), "")
                    ' Unknown filters give an empty list, as the service does.
                    If Not Countries.Contains(country.ToUpperInvariant()) OrElse Not Types.Contains(type.ToLowerInvariant()) OrElse (anon <> "" AndAlso Not Anons.Contains(anon.ToLowerInvariant())) Then Return StubResponse.Text("")
                    Return StubResponse.Text(String.Join(vbCrLf, ListFor(country, type, If(anon = "", "transparent", anon))) & vbCrLf)

                Case "checkerproxy.net"
                    Dim parts = path.Split("/"c)
                    If parts.Length <> 5 OrElse parts(1) <> "api" OrElse parts(2) <> "raw_server" Then Return Nothing
                    Dim ip As IPAddress = Nothing
                    Dim port As Integer
                    If Not IPAddress.TryParse(parts(3), ip) OrElse ip.AddressFamily <> AddressFamily.InterNetwork OrElse Not Integer.TryParse(parts(4), port) OrElse port < 1 OrElse port > 65535 Then
                        Return StubResponse.Json(New JObject From {{"status", "error"}, {"message", "Invalid proxy address"}})
                    End If
                    Dim live = IsLive(parts(3), port)
                    Dim b = ip.GetAddressBytes()
                    Dim number = (CLng(b(0)) << 24) + (CLng(b(1)) << 16) + (CLng(b(2)) << 8) + b(3)
                    Dim info As String = Nothing
                    Known.TryGetValue(parts(3) & ":" & port, info)
                    Dim country = If(info Is Nothing, "-", info.Split("|"c)(0))
                    Dim now = DateTime.UtcNow
                    Return StubResponse.Json(New JObject From {{"status", "ok"}, {"node", "stand-in"},
                        {number.ToString(), New JObject From {{"asn", "AS0"}, {"provider", "stand-in"}, {"country", country}, {"city", ""}, {"latitude", 0}, {"longitude", 0},
                            {"isocode", country}, {"proxy", If(live, "yes", "no")}, {"type", If(live, If(info Is Nothing, "HTTP", info.Split("|"c)(1).ToUpperInvariant()), "")},
                            {"lastseenhuman", If(live, now.ToString("yyyy-MM-dd HH:mm:ss"), "")}, {"lastseenunix", If(live, CLng((now - New DateTime(1970, 1, 1)).TotalSeconds).ToString(), "")}}},
                        {"querytime", "0.01"}})

                Case "www.ip2proxy.com"
                    If path <> "/index.php" OrElse req.Method <> "POST" Then Return Nothing
                    Dim ipText = If(req.Field("ip"), "")
                    Dim ip As IPAddress = Nothing
                    If Not IPAddress.TryParse(ipText, ip) OrElse ipText.Count(Function(c) c = "."c) <> 3 Then Return StubResponse.Json(New JObject From {{"response", "INVALID IP ADDRESS"}})
                    Dim info = Known.Where(Function(k) k.Key.StartsWith(ipText & ":")).Select(Function(k) k.Value).FirstOrDefault()
                    Dim country = If(info Is Nothing, "-", info.Split("|"c)(0))
                    Return StubResponse.Json(New JObject From {{"response", "OK"}, {"countryCode", country}, {"countryName", country}, {"isProxy", If(info Is Nothing, "NO", "YES")}})
            End Select
            Return Nothing
        End Function
    End Class
End Namespace
