' Shortens a URL by posting form fields to a fixed endpoint and parsing the JSON reply into
' JSON_Teknik. Shorten supplies the endpoint, and the helper builds the form. It sends the form
' with HTTPRequest.SendPOST, which decodes the reply bytes to text, and then hands that text to
' Json.NET.
Imports System.Collections.Specialized
Imports ShortenSDK.JSON

Public Class TeknikShortenerApi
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
    Public Function Shorten(ByVal url As String, ByVal customUrl As String) As JSON_Teknik
        Return ShorteTeknikAPINet(url, "http://teknik.io/api/v1/shorten/", customUrl)
    End Function

    Private Function ShorteTeknikAPINet(ByVal Url As String, ByVal baseUrl As String, ByVal customUrl As String) As JSON_Teknik
        ' Both fields are always added, so the form carries custom even when customUrl is empty.
        Dim values As New NameValueCollection()
        values.Add("url", Url)
        values.Add("custom", customUrl)
        Dim rr As String = httpx.SendPOST(baseUrl, values)
        ' The reply is parsed into JSON_Teknik, whose result property carries the nested short and
        ' original URLs.
        Dim _php As JSON_Teknik = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON_Teknik)(rr)
        Return _php
    End Function

#Region "Shorten URL FormApi"


#End Region
End Class
