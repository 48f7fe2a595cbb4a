Imports System.Net
Imports System.Collections.Specialized

''' <summary>
''' A WebClient that sends the user agent it was made with and goes through the ProxyConfig of each call.
''' </summary>
Public Class CustomWebClient
    Inherits WebClient

    Private ReadOnly _userAgent As String

    Public Event DowloaderProgressChanged(ByVal status As ReportStatus)

    Public Sub New()
        Me.New(Nothing)
    End Sub

    Public Sub New(ByVal userAgent As String)
        _userAgent = userAgent
        Encoding = Text.Encoding.UTF8
    End Sub

    Private Sub Prepare(ByVal config As ProxyConfig)
        If Not String.IsNullOrEmpty(_userAgent) Then Headers(HttpRequestHeader.UserAgent) = _userAgent
        If config IsNot Nothing AndAlso config.SetProxi Then Proxy = New WebProxy(config.ProxiIP, CInt(config.ProxiPort))
    End Sub

    Public Overloads Function DownloadString(ByVal address As String, ByVal config As ProxyConfig) As String
        Return DownloadString(New Uri(address), config)
    End Function

    Public Overloads Function DownloadString(ByVal address As Uri, ByVal config As ProxyConfig) As String
        Prepare(config)
        RaiseEvent DowloaderProgressChanged(New ReportStatus With {.TextStatus = "Downloading...", .Finished = False})
        Dim result = DownloadString(address)
        RaiseEvent DowloaderProgressChanged(New ReportStatus With {.TextStatus = "Downloaded", .BytesTransferred = result.Length, .TotalBytes = result.Length, .ProgressPercentage = 100, .Finished = True})
        Return result
    End Function

    Public Overloads Function UploadValues(ByVal address As String, ByVal method As String, ByVal values As NameValueCollection, ByVal config As ProxyConfig) As Byte()
        Prepare(config)
        Return UploadValues(address, method, values)
    End Function

End Class
