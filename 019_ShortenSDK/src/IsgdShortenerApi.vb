' Shortens a URL through a fixed GET endpoint that answers in JSON and returns the parsed reply.
' Shorten supplies the endpoint, and the helper builds the query string. The helper sends it
' through HTTPRequest.SendRequest and deserializes the returned text into JSON_ISGD with Json.NET.
Imports Newtonsoft.Json
Imports ShortenSDK.JSON

Public Class IsgdShortenerApi
    Private appId As String
    Private appKey As String
    Private httpx As HTTPRequest


    Public Sub New(ByVal appId As String, ByVal appKey As String)
        Me.appId = appId
        Me.appKey = appKey
        Me.httpx = New HTTPRequest
    End Sub

    Public Sub New(ByVal appId As String, ByVal appKey As String, ByVal UserAgent As String)
        Me.appId = appId
        Me.appKey = appKey
        Me.httpx = New HTTPRequest(UserAgent)
    End Sub

    Public Sub New()
        appId = String.Empty
        appKey = String.Empty
        httpx = New HTTPRequest
    End Sub

    Public Sub New(ByVal OptionalConfig As ProxyConfig)
        appId = String.Empty
        appKey = String.Empty
        httpx = New HTTPRequest(OptionalConfig)
    End Sub

    Public Event ProgressReport(ByVal Report As ReportStatus)
    Public Function Shorten(ByVal url As String, ByVal customUrl As String) As JSON_ISGD
        Return ShortenIsgdAPINet(url, "https://is.gd/create.php", customUrl)
    End Function
    Private Function ShortenIsgdAPINet(ByVal Url As String, ByVal baseUrl As String, ByVal customUrl As String) As JSON_ISGD
        ' Both values are URL-encoded, so url "a b&c" with custom "x" appends
        ' ?format=json&url=a+b%26c&shorturl=x to the base address.
        Dim fullUrl As String = baseUrl & "?format=json&url=" + System.Net.WebUtility.UrlEncode(Url) + "&shorturl=" + System.Net.WebUtility.UrlEncode(customUrl)
        Dim JSON As String = httpx.SendRequest(fullUrl)
        ' A reply that is not valid JSON makes Json.NET throw, and the exception reaches the
        ' caller.
        Return JsonConvert.DeserializeObject(Of JSON_ISGD)(JSON)
    End Function

#Region "Shorten URL FormApi"
#End Region
End Class
