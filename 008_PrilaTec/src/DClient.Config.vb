' Reads and writes the home room settings at the configured API base, and sends a bare PUT to any
' URL. The read and write methods each set TLS 1.2 first, then build their own HttpClient carrying
' the auth token header, user agent and Accept type. Both handle the response the same way: the
' body is parsed into the typed result, the raw JSON is attached on success, and otherwise an
' exception is thrown from the body's error message and the HTTP status.
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Text
Imports System.Threading
Imports Newtonsoft.Json
Imports PrilaTec.JSON

Partial Public Class DClient
    Implements IClient


    ''' <summary>
    ''' Sends a PUT with no body and returns once the response headers arrive; the response is
    ''' disposed unread, and an error status is not turned into an exception.
    ''' </summary>
    Public Async Function PutRequest(ByVal url As String) As Task
        Using HttpClientis = New HttpClient
            Using HttpRequestMessageis = New HttpRequestMessage
                HttpRequestMessageis.Method = HttpMethod.Put
                HttpRequestMessageis.RequestUri = New Uri(url)
                Using HttpResponseMessageis As HttpResponseMessage = Await HttpClientis.SendAsync(HttpRequestMessageis, HttpCompletionOption.ResponseHeadersRead).ConfigureAwait(False)

            End Using
        End Using
        End Using


    End Function


    Public Async Function GetHomeRoomSettings() As Task(Of JSON_GetHomeRoomSettings)
        ' This setting lives on the shared ServicePointManager, so it applies to every later
        ' connection in the process, not only to this client.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using HttpClientis As New HttpClient
            With HttpClientis.DefaultRequestHeaders
                .Accept.Add(New MediaTypeWithQualityHeaderValue(acceptHeader))
                .Add("X-Sds-Auth-Token", ConnectionSettings.authToken)
                .UserAgent.ParseAdd(_USS)
                ' Each call makes and disposes its own HttpClient, and the connection is closed
                ' after the response instead of being kept alive.
                .ConnectionClose = True
            End With

            ' With no client-side timeout, the await lasts until the server answers or the
            ' connection fails.
            HttpClientis.Timeout = Timeout.InfiniteTimeSpan

            Dim Get_ServerTime As New HttpRequestMessage
            Get_ServerTime.Method = HttpMethod.Get
            Get_ServerTime.RequestUri = New Uri(ConnectionSettings.APIbase & "/config/home/room_settings")
            Dim HttpResponseMessageis As HttpResponseMessage = Await HttpClientis.SendAsync(Get_ServerTime, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using r As HttpContent = HttpResponseMessageis.Content
                Dim Contents_FromResponse = Await r.ReadAsStringAsync
                ' The body is deserialized before the status is checked, so an error reply must
                ' also be JSON for the error branch to get its message.
                Dim result = JsonConvert.DeserializeObject(Of JSON_GetHomeRoomSettings)(Contents_FromResponse)
                If HttpResponseMessageis.IsSuccessStatusCode = True Then
                    ' The raw body is parsed a second time into a token, so callers can read
                    ' fields that the typed class does not map.
                    result.JSON = Newtonsoft.Json.Linq.JToken.Parse(Contents_FromResponse) : Return result
                Else
                    ' The exception carries both the server's error text and the HTTP status code.
                    Throw ExceptionCls.CreateException(result._ErrorMessage, HttpResponseMessageis.StatusCode) : End If
            End Using
        End Using
    End Function


    Public Async Function SetHomeRoomSettings(ByVal maxSpace As Long, ByVal quotaDefault As Long, ByVal userRestrictSpace As Boolean) As Task(Of JSON_SetHomeRoomSettings) Implements IClient.SetHomeRoomSettings
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using HttpClientis As New HttpClient
            With HttpClientis.DefaultRequestHeaders
                .Accept.Add(New MediaTypeWithQualityHeaderValue(acceptHeader))
                .Add("X-Sds-Auth-Token", ConnectionSettings.authToken)
                .UserAgent.ParseAdd(_USS)
                .ConnectionClose = True
            End With

            HttpClientis.Timeout = Timeout.InfiniteTimeSpan

            Dim Put_RoomSettings As New HttpRequestMessage
            Put_RoomSettings.Method = HttpMethod.Put
            Put_RoomSettings.RequestUri = New Uri(ConnectionSettings.APIbase & "/config/home/room_settings")
            Dim jsonbody As New HomeRoomSettingsPayload()
            With jsonbody
                ._maxSpace = maxSpace
                ._quotaDefault = quotaDefault
                ._userRestrictSpace = userRestrictSpace
            End With
            Dim strJSON As String
            ' The three fields set above are serialized and sent as UTF-8, using the same media
            ' type as the Accept header.
            strJSON = JsonConvert.SerializeObject(jsonbody)
            Put_RoomSettings.Content = New StringContent(strJSON, Encoding.UTF8, acceptHeader)
            Dim HttpResponseMessageis As HttpResponseMessage = Await HttpClientis.SendAsync(Put_RoomSettings, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using r As HttpContent = HttpResponseMessageis.Content
                Dim Contents_FromResponse = Await r.ReadAsStringAsync
                ' The response is handled as in the read: a typed result with the raw token on
                ' success, otherwise an exception from the message and the status.
                Dim result = JsonConvert.DeserializeObject(Of JSON_SetHomeRoomSettings)(Contents_FromResponse)
                If HttpResponseMessageis.IsSuccessStatusCode = True Then
                    result.JSON = Newtonsoft.Json.Linq.JToken.Parse(Contents_FromResponse) : Return result
                Else
                    Throw ExceptionCls.CreateException(result._ErrorMessage, HttpResponseMessageis.StatusCode) : End If
            End Using
        End Using
    End Function

End Class
