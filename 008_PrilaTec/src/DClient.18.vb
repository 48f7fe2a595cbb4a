' Sends authenticated requests to a remote JSON API and turns each reply into a typed result or an
' exception. Every method builds its own HttpClient with the same headers: JSON accept, an
' X-Sds-Auth-Token taken from the shared authToken field, a fixed user agent, connection close and
' no timeout. It then sends one request to an address built from the shared APIbase field and
' disposes the client when it returns. The delete method looks only at the status code. The other
' methods read the whole body, deserialize it with Newtonsoft.Json, attach the raw parsed token on
' success, and on failure throw through ExceptionCls.CreateException with the body's error message
' and the numeric status code.
Imports System.Net
Imports System.IO
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Threading
Imports System.Threading.Tasks

Partial Public Class DClient
    Implements IClient


#Region "User"

#Region "Action"
    ''' <summary>
    ''' Deletes a file with the POST method
    ''' </summary>
    ''' <returns>Boolean</returns>
    Private Async Function _file_deleteAsync() As Task(Of Boolean) Implements IClient._file_deleteAsync


        ' Sets the process-wide ServicePointManager protocol to TLS 1.2 on every call, so it
        ' affects all later connections in the process, not only this client.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Accept.Add(New Headers.MediaTypeWithQualityHeaderValue("application/json"))
            client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("XY")
            ' Asking the server to close the connection after the reply, together with a new
            ' client per call, means no connection is reused between calls.
            client.DefaultRequestHeaders.ConnectionClose = True
            ' With an infinite timeout and no cancellation token, a server that stalls keeps the
            ' caller's await pending indefinitely.
            client.Timeout = System.Threading.Timeout.InfiniteTimeSpan



            Dim request As New HttpRequestMessage()
            request.Method = HttpMethod.Post
            request.RequestUri = New Uri(APIbase & "")
            ' ResponseHeadersRead lets the await finish as soon as the headers arrive; the body is
            ' never read because only the status code decides the outcome.
            Dim response = Await client.SendAsync(request, HttpCompletionOption.ResponseHeadersRead).ConfigureAwait(False)
            ' Only 204 No Content counts as success; any other status, including 200, goes to the
            ' throw, so the method never returns False.
            If response.StatusCode = HttpStatusCode.NoContent Then
                Return True
            Else
                ' With no body parsed, the numeric status is passed as both message and code, so a
                ' 404 reply produces message "404" and code "404".
                Throw ExceptionCls.CreateException(CStr(CInt(response.StatusCode)), CStr(CInt(response.StatusCode)))
            End If
        End Using

    End Function


    ''' <summary>
    ''' Triggers the download action on the specified path file with a POST method
    ''' </summary>
    ''' <param name="path">String that represents the path of the file to download</param>
    Private Async Function _action_downloadAsync(path As String) As Task(Of JSON.JSON_GetFileDownloadUrl) Implements IClient._action_downloadAsync

        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Accept.Add(New Headers.MediaTypeWithQualityHeaderValue("application/json"))
            client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("XY")
            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = System.Threading.Timeout.InfiniteTimeSpan


            Dim request As New HttpRequestMessage()
            request.Method = HttpMethod.Post
            request.RequestUri = New Uri(APIbase & String.Format("", path))
            ' ResponseContentRead buffers the whole body before the await completes, so the later
            ' ReadAsStringAsync works on data already received.
            Dim response = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using responseContent As HttpContent = response.Content
                Dim customerJsonString As String = Await responseContent.ReadAsStringAsync()
                ' Deserialization comes before the status check because the error branch also
                ' needs the _ErrorMessage value from this same object; a body that is not valid
                ' JSON makes Newtonsoft throw here, before either branch runs.
                Dim Ret_JSON As JSON.JSON_GetFileDownloadUrl = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_GetFileDownloadUrl)(customerJsonString)
                If response.IsSuccessStatusCode Then


                    ' The same string is parsed a second time into a JToken and stored on the
                    ' result, so callers can read fields that the typed class does not map.
                    Ret_JSON.JSON = Newtonsoft.Json.Linq.JToken.Parse(customerJsonString)

                    Return Ret_JSON
                Else
                    ' The status code is converted to its number and then to text, so for example
                    ' a 403 reply is reported with code "403" alongside the server's message.
                    Throw ExceptionCls.CreateException(Ret_JSON._ErrorMessage, CStr(CInt(response.StatusCode)))
                End If
            End Using
        End Using

    End Function

#End Region

#End Region

#Region "Files"
    ''' <summary>
    ''' Request filemetadata of the given path
    ''' </summary>
    ''' <param name="path">String that represents the path of the file</param>
    ''' <returns></returns>
    Private Async Function _get_filemetadataByPathAsync(path As String) As Task(Of JSON.JSON_FileMetadata) Implements IClient._get_filemetadataByPathAsync


        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Accept.Add(New Headers.MediaTypeWithQualityHeaderValue("application/json"))
            client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("XY")
            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = System.Threading.Timeout.InfiniteTimeSpan


            Dim request As New HttpRequestMessage()

            ' Metadata is fetched with GET, unlike the two action methods above, which use POST.
            request.Method = HttpMethod.Get



            request.RequestUri = New Uri(APIbase & String.Format("", path))

            Dim response = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using responseContent As HttpContent = response.Content
                Dim customerJsonString As String = Await responseContent.ReadAsStringAsync()
                ' This follows the same read-then-branch pattern as the download action: the typed
                ' object is needed in both branches, for the result on success or for
                ' _ErrorMessage on failure.
                Dim Response_JSON As JSON.JSON_FileMetadata = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_FileMetadata)(customerJsonString)
                If response.IsSuccessStatusCode Then
                    ' On success the result carries both the mapped properties and the full JToken
                    ' of the reply.
                    Response_JSON.JSON = Newtonsoft.Json.Linq.JToken.Parse(customerJsonString)
                    Return Response_JSON
                Else
                    ' Any non-2xx status ends here, because IsSuccessStatusCode covers 200 to 299.
                    Throw ExceptionCls.CreateException(Response_JSON._ErrorMessage, CStr(CInt(response.StatusCode)))
                End If
            End Using
        End Using

    End Function

#End Region

#Region "Folders"

    ''' <summary>
    ''' Gets folder metadata on the specified path with the GET action
    ''' </summary>
    ''' <param name="path">String that represents the path of the folder</param>
    Private Async Function _get_foldermetadataAsync(path As String) As Task(Of JSON.JSON_FolderMetadata) Implements IClient._get_foldermetadataAsync

        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Accept.Add(New Headers.MediaTypeWithQualityHeaderValue("application/json"))
            client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("XY")
            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = System.Threading.Timeout.InfiniteTimeSpan
            Dim request As New HttpRequestMessage()

            request.Method = HttpMethod.Get
            ' The folder request is built the same way as the file metadata request; only the
            ' target type used for deserialization differs.
            request.RequestUri = New Uri(APIbase & String.Format("", path))

            Dim response = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using responseContent As HttpContent = response.Content
                Dim customerJsonString As String = Await responseContent.ReadAsStringAsync()
                ' Deserialized before the status check so that the failure branch below can read
                ' folderdata._ErrorMessage.
                Dim folderdata As JSON.JSON_FolderMetadata = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_FolderMetadata)(customerJsonString)
                If response.IsSuccessStatusCode Then


                    folderdata.JSON = Newtonsoft.Json.Linq.JToken.Parse(customerJsonString)
                    Return folderdata
                Else
                    ' The error message comes from the reply body, and the code comes from the
                    ' HTTP status, for example "404".
                    Throw ExceptionCls.CreateException(folderdata._ErrorMessage, CStr(CInt(response.StatusCode)))
                End If
            End Using
        End Using

    End Function

#End Region

#Region "Rooms"
    ''' <summary>
    ''' Gets the JSON class content of a room based on its path
    ''' </summary>
    ''' <param name="path">String that represents the room path</param>
    ''' <returns>JSON.JSONRoomMetadata</returns>
    Private Async Function _get_roommetadata(path As String) As Task(Of JSON.JSON_RoomMetadata) Implements IClient._get_roommetadata


        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Accept.Add(New Headers.MediaTypeWithQualityHeaderValue("application/json"))
            client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("XY")
            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = System.Threading.Timeout.InfiniteTimeSpan


            Dim request As New HttpRequestMessage()
            request.Method = HttpMethod.Get
            request.RequestUri = New Uri(APIbase & String.Format("", path))
            ' The whole body is buffered before returning, the same as the other metadata methods,
            ' so it can be read as one string below.
            Dim response = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using responseContent As HttpContent = response.Content
                Dim customerJsonString As String = Await responseContent.ReadAsStringAsync()
                ' The room reply is mapped onto JSON_RoomMetadata first, and the status code then
                ' decides whether that object is returned or used only for its error message.
                Dim JSONRoomMetadata As JSON.JSON_RoomMetadata = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_RoomMetadata)(customerJsonString)
                If response.IsSuccessStatusCode Then


                    JSONRoomMetadata.JSON = Newtonsoft.Json.Linq.JToken.Parse(customerJsonString)
                    Return JSONRoomMetadata
                Else
                    ' A failed room lookup throws rather than returning Nothing, so callers must
                    ' handle the exception from CreateException.
                    Throw ExceptionCls.CreateException(JSONRoomMetadata._ErrorMessage, CStr(CInt(response.StatusCode)))
                End If
            End Using
        End Using

    End Function
#End Region


End Class
