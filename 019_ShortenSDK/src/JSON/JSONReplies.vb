Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON
Public Class _Error
    Property code As String
    Property message As String
End Class

Public Class JSON_bitly
    Inherits JSON_Base
    Property Success As Boolean
    Property JSON As JToken
    Property status_code As Integer
    Property status_txt As String
    Property data As bitly_data
End Class

Public Class bitly_data
    Property url As String
    Property long_url As String
End Class

Public Class JSON_Rebrandly
    Property Success As Boolean
    Property JSON As JToken
    Property shortUrl As String
    Property destination As String
    Property message As String

    ''' <summary>The body fields of the request.</summary>
    <JsonIgnore>
    Property reqdata As New Dictionary(Of String, String)

    ''' <summary>The headers of the request.</summary>
    <JsonIgnore>
    Property headerData As New Dictionary(Of String, String)

    Public Async Function BeginShort() As Task(Of JSON_Rebrandly)
        Using client As New HttpClient()
            Using request As New HttpRequestMessage(HttpMethod.Post, "https://api.rebrandly.com/v1/links")
                For Each h In headerData
                    request.Headers.Add(h.Key, h.Value)
                Next
                request.Content = New StringContent(JsonConvert.SerializeObject(reqdata), Text.Encoding.UTF8, "application/json")
                Using response = Await client.SendAsync(request)
                    Dim token = JToken.Parse(Await response.Content.ReadAsStringAsync())
                    Dim result = token.ToObject(Of JSON_Rebrandly)()
                    result.JSON = token
                    result.Success = response.IsSuccessStatusCode
                    Return result
                End Using
            End Using
        End Using
    End Function
End Class

Public Class JSON_TinyCC
    Property Success As Boolean
    Property JSON As JToken
    Property short_url As String
    Property errorCode As String
    Property errorMessage As String

    ''' <summary>
    ''' The form fields of the request (longUrl, login, apiKey). The caller adds to it and then awaits
    ''' it by the same name, Shorten(): awaiting it sends the request.
    ''' </summary>
    <JsonIgnore>
    ReadOnly Property shorten As New TinyCC_Shorten
End Class

Public Class TinyCC_Shorten
    Inherits Dictionary(Of String, String)

    Public Function GetAwaiter() As Runtime.CompilerServices.TaskAwaiter(Of JSON_TinyCC)
        Return Send().GetAwaiter()
    End Function

    Private Async Function Send() As Task(Of JSON_TinyCC)
        Using client As New HttpClient()
            Using response = Await client.PostAsync("https://tiny.cc/?c=rest_api&m=shorten&version=2.0.3&format=json", New FormUrlEncodedContent(Me))
                Dim token = JToken.Parse(Await response.Content.ReadAsStringAsync())
                Dim result = token.ToObject(Of JSON_TinyCC)()
                result.JSON = token
                result.Success = response.IsSuccessStatusCode AndAlso String.IsNullOrEmpty(result.errorMessage)
                Return result
            End Using
        End Using
    End Function
End Class
End Namespace
