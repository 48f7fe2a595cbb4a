Imports System.Net
Imports System.Net.Http

Partial Public Class Get_Token

    ''' <summary>The HttpClient of the sign-in, through the proxy when one is set.</summary>
    Private Shared Function GetHTTPWebRequest(_proxi As ProxyConfig) As HttpClient
        Dim handler As New HttpClientHandler
        If _proxi IsNot Nothing AndAlso _proxi.SetProxi Then
            handler.Proxy = New WebProxy(String.Format(S_PROXI, _proxi.ProxiIP, _proxi.ProxiPort))
            handler.UseProxy = _proxi.SetProxi
        End If
        Return New HttpClient(handler)
    End Function

End Class
