' Wraps a CustomWebClient and one proxy setting so callers can fetch text by GET, post form
' fields, or download while receiving progress events. Each constructor fixes the user agent and
' the proxy setting once, and every later call passes that same ProxyConfig to the client.
' SendRequest forwards the client's progress callbacks out through ProgressReport. The shortener
' classes call SendRequest for their GET queries and SendPOST for form posts.
Imports System.Text
Imports System.Collections.Specialized

Class HTTPRequest
    Private wc As CustomWebClient
    Private _proxyConfig As ProxyConfig

    Public Event ProgressReport(ByVal Report As ReportStatus)

    Public Sub New()
        ' SetProxi False marks proxying as off, and the IP and port are left as Nothing.
        Me._proxyConfig = New ProxyConfig With {.SetProxi = False}
        wc = New CustomWebClient()
    End Sub

    Public Sub New(ByVal OptionalConfig As ProxyConfig)
        Me._proxyConfig = OptionalConfig
        wc = New CustomWebClient()
    End Sub

    Public Sub New(ByVal UserAgent As String)
        Me._proxyConfig = New ProxyConfig With {.SetProxi = False}
        wc = New CustomWebClient(UserAgent)
    End Sub

    Public Sub New(ByVal UserAgent As String, ByVal OptionalConfig As ProxyConfig)
        Me._proxyConfig = OptionalConfig
        wc = New CustomWebClient(UserAgent)
    End Sub

    Public Sub New(ByVal proxiIP As String, ByVal proxiport As String)
        ' Passing a host and port always builds a config with SetProxi switched on.
        Me._proxyConfig = New ProxyConfig With {.SetProxi = True, .ProxiIP = proxiIP, .ProxiPort = proxiport}
        wc = New CustomWebClient()
    End Sub

    Public Sub New(ByVal UserAgent As String, ByVal proxiIP As String, ByVal proxiport As String)
        Me._proxyConfig = New ProxyConfig With {.SetProxi = True, .ProxiIP = proxiIP, .ProxiPort = proxiport}
        wc = New CustomWebClient(UserAgent)
    End Sub

    Public Function SendGET(ByVal Uri As String) As String
        Return wc.DownloadString(Uri, Me._proxyConfig)
    End Function

    Public Function SendPOST(ByVal Uri As String, ByVal args As NameValueCollection) As String
        Dim resp As Byte() = wc.UploadValues(Uri, "POST", args, Me._proxyConfig)
        ' The reply bytes are decoded with the platform default encoding, not one taken from the
        ' response.
        Dim rr As String = System.Text.Encoding.Default.GetString(resp)
        Return rr
    End Function

    Public Function SendRequest(ByVal quri As String) As String
        ' The handler is attached before the download starts, so progress raised during it reaches
        ' ProgressReport.
        AddHandler wc.DowloaderProgressChanged, AddressOf DowloaderProgressChanged

        Dim rr As String
        rr = wc.DownloadString(New Uri(quri), Me._proxyConfig)

        Return rr
    End Function

    Private Sub DowloaderProgressChanged(ByVal status As ReportStatus)
        RaiseEvent ProgressReport(status)
    End Sub


End Class
