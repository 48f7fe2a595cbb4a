' Shortens a URL through a fixed GET endpoint that takes credentials, an expiry, a description and
' a custom code in the query string, and returns the parsed JSON_TwoGP. Shorten adds the endpoint,
' and the helper builds the query. The helper sends it with HTTPRequest.SendRequest and
' deserializes the text with Json.NET.
Imports ShortenSDK.JSON

Public Class TwoGPshortenerApi
    Private appId As String
    Private appKey As String
    Private httpx As HTTPRequest


    ''' <summary>
    ''' appId and appKey become the key and token query values, so the parameterless and proxy
    ''' constructors send them empty.
    ''' </summary>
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

    Public Function Shorten(ByVal url As String, ByVal customUrl As String, ByVal description As String) As JSON_TwoGP

        Return Shorten2gpAPINet(url, "http://2.gp/api/v1/shorten.json", customUrl, description)
    End Function

    Private Function Shorten2gpAPINet(ByVal url As String, ByVal baseUrl As String, ByVal customUrl As String, ByVal description As String) As JSON_TwoGP
        ' Every value is URL-encoded, and expire_date is a fixed literal; for example, description
        ' "my link" is sent as description=my+link.
        Dim fullUrl As String = baseUrl & "?key=" + System.Net.WebUtility.UrlEncode(appId) + "&token=" + System.Net.WebUtility.UrlEncode(appKey) + "&expire_date=8640000000&description=" + System.Net.WebUtility.UrlEncode(description) + "&url=" + System.Net.WebUtility.UrlEncode(url) + "&custom_code=" + System.Net.WebUtility.UrlEncode(customUrl)
        Dim JSON As String = httpx.SendRequest(fullUrl)
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON_TwoGP)(JSON)
    End Function

#Region "Shorten URL FormApi"


#End Region

End Class
