' Fetches a room's metadata from a REST API as JSON and returns it as a typed object, or throws an
' exception built from the error body. Each call creates its own HttpClient, sends the stored auth
' token and closes the connection after the reply.
Imports System.Net.Http
Imports Newtonsoft.Json

Partial Public Class DClient
    Implements PrilaTec.IClient

#Region "Download Room Metadata"


    Public Async Function DownloadRoomMetadata(roomID As String) As Task(Of JSON.JSON_RoomMetadata) Implements IClient.DownloadRoomMetadata
        ' This setting is static, so it applies to every later request in the process, not just
        ' this one.
        System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
        Using client As New HttpClient

            client.DefaultRequestHeaders.Accept.Add(New System.Net.Http.Headers.MediaTypeWithQualityHeaderValue("application/json"))
            client.DefaultRequestHeaders.Add("X-SDS-Auth-Token", ConnectionSettings.authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("SOLNENEX-Sync")
            client.DefaultRequestHeaders.ConnectionClose = True
            ' No timeout is applied, so the call waits as long as the server takes.
            client.Timeout = System.Threading.Timeout.InfiniteTimeSpan


            '------------------------------------------------------------
            Dim Result As String
            Dim response As HttpResponseMessage
            Dim JErrMessage As JSON.JSON_RoomMetadata
            Dim requestMessage = New HttpRequestMessage()

            requestMessage.Method = HttpMethod.Get
            requestMessage.RequestUri = New Uri(ConnectionSettings.APIbase & String.Format(APIendpoint_DownloadRoomMetadata, roomID))


            response = CType(Await client.SendAsync(requestMessage, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False), HttpResponseMessage)

            Using content As HttpContent = response.Content
                Result = Await content.ReadAsStringAsync


                ' The body is deserialized before the status is checked, so an error reply is read
                ' into the same type to reach its error message field.
                JErrMessage = JsonConvert.DeserializeObject(Of PrilaTec.JSON.JSON_RoomMetadata)(Result)

                If response.IsSuccessStatusCode = True Then
                    ' Keeps the raw parsed body alongside the typed fields.
                    JErrMessage.JSON = Newtonsoft.Json.Linq.JToken.Parse(Result)
                    Return JErrMessage
                Else
                    ' The numeric status code, such as 404, is passed as the text "404".
                    Throw ExceptionCls.CreateException(JErrMessage._ErrorMessage, CStr(CInt(response.StatusCode)))
                End If
            End Using

        End Using


    End Function

#End Region


End Class
