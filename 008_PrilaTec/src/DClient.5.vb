' Client methods for a web API that send authenticated JSON requests to create folders, list rooms
' and open file uploads. Each method builds and disposes its own HttpClient with the token from
' ConnectionSettings, a fixed user agent, a JSON accept header and no timeout, then sends one
' request to a path under ConnectionSettings.APIbase. The reply body is read as text and
' deserialized before the status is checked. The resulting object therefore carries either the
' payload with its parsed JToken, or the _ErrorMessage passed to ExceptionCls.CreateException. The
' only state shared between calls is the process-wide ServicePointManager settings.
Imports System.Net.Http
Imports System.Net
Imports System.Net.Http.Formatting
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Text
Imports System.Net.Http.Headers

Partial Public Class DClient
    Implements IClient

#Region "CreateFolders"
    ''' <summary>
    ''' Posts a CreateFolderRequest to create a folder named name under parentID. A 201 Created
    ''' reply returns Success True with the raw JSON attached, and a 409 Conflict returns Success
    ''' False with Status AlreadyExists instead of throwing.
    ''' </summary>
    Public Async Function CreateFolders(ByVal name As String, ByVal parentID As String) As Task(Of JSON.JSON_CreateNewFolder) Implements IClient.CreateFolder

        ' The TLS 1.2 setting is process-wide on ServicePointManager, so it also holds for every
        ' later connection the process opens.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Using client As New HttpClient()
            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
            client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", ConnectionSettings.authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("PRILATEC")
            ' Sends Connection: close so the socket is not kept for reuse, which means each call
            ' opens a fresh connection.
            client.DefaultRequestHeaders.ConnectionClose = True
            ' With an infinite timeout, the await below ends only when the server answers or the
            ' connection fails.
            client.Timeout = System.Threading.Timeout.InfiniteTimeSpan

            Dim msg As New HttpRequestMessage()
            msg.Method = HttpMethod.Post
            msg.RequestUri = New Uri(ConnectionSettings.APIbase & "nodes/folders/")

            Dim c As New CreateFolderRequest() With {
                .name = name,
                .parentId = parentID
            }

            Dim serializedmodel As String = JsonConvert.SerializeObject(c)

            msg.Content = New StringContent(serializedmodel, Encoding.UTF8, "application/json")

            ' ResponseContentRead completes the await only after the whole body is buffered, so
            ' the string read that follows does not wait on the network.
            Dim responsenocontent As HttpResponseMessage = Await client.SendAsync(msg, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            Using response As HttpContent = responsenocontent.Content
                Dim jsonText As String = Await response.ReadAsStringAsync()
                ' Deserializing before the status check lets error bodies land in cf too, so their
                ' _ErrorMessage can feed the exception below.
                Dim cf As JSON.JSON_CreateNewFolder = JsonConvert.DeserializeObject(Of JSON.JSON_CreateNewFolder)(jsonText)
                If responsenocontent.StatusCode = HttpStatusCode.Created Then
                    cf.JSON = JToken.Parse(jsonText)
                    cf.Success = True
                    Return cf
                ElseIf responsenocontent.StatusCode = HttpStatusCode.Conflict Then
                    cf.Status = JSON.JSON_CreateNewFolder.StatusEnum.AlreadyExists
                    cf.Success = False
                    Return cf
                Else
                    ' Any status other than 201 or 409, including 200, ends in an exception built
                    ' from the server's message and the status code.
                    Throw ExceptionCls.CreateException(cf._ErrorMessage, responsenocontent.StatusCode)
                End If
            End Using

        End Using

    End Function

#End Region

#Region "AddRoom"
    ''' <summary>
    ''' Sends a GET to nodes/rooms/ with a query string. Only a 200 OK reply returns a result, with
    ''' the raw JSON attached, and anything else throws.
    ''' </summary>
    Public Async Function ListRooms(Optional offset As Integer = 0, Optional limit As Integer = 500, Optional filter As String = Nothing, Optional hierarchicalOrder As Boolean? = Nothing, Optional parentID As Integer? = Nothing) As Task(Of JSON.JSON_ListRooms)

        ServicePointManager.Expect100Continue = False
        ServicePointManager.Expect100Continue = True
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        ' The dictionary holds strings, so the numbers and booleans added below are stored as
        ' text, e.g. False becomes "False". DrAutilities.AsQueryString then turns the pairs into
        ' the query appended to the URI.
        Dim queryValues As Dictionary(Of String, String) = New Dictionary(Of String, String)
        queryValues.Add("offset", 1)
        queryValues.Add("limit", 0)
        queryValues.Add("allowRename", False)
        queryValues.Add("allowEncryption", "FileEncryptionEnabled")
        queryValues.Add("linkShareCreateMode", offset)
        queryValues.Add("password", limit)
        ' hierarchicalOrder?.ToString() is Nothing when the flag is unset, and concatenating
        ' Nothing adds no text. The value is therefore the flag text followed directly by
        ' parentID: True and 5 give "True5", and both unset give an empty string.
        queryValues.Add("filter", hierarchicalOrder?.ToString() & Nothing & If(parentID.HasValue, parentID.ToString(), Nothing))

        Using client As New HttpClient()
            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
            client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", ConnectionSettings.authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("PRILATEC")
            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = System.Threading.Timeout.InfiniteTimeSpan


            Dim msg As New HttpRequestMessage()
            msg.Method = HttpMethod.Get
            msg.RequestUri = New Uri(ConnectionSettings.APIbase & "nodes/rooms/" & DrAutilities.AsQueryString(queryValues))

            Dim responsenocontent As HttpResponseMessage = Await client.SendAsync(msg, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            Using response As HttpContent = responsenocontent.Content
                Dim json As String = Await response.ReadAsStringAsync()
                ' MissingMemberHandling.Ignore lets reply fields that have no matching property in
                ' JSON_ListRooms pass without error.
                Dim lr As JSON.JSON_ListRooms = JsonConvert.DeserializeObject(Of JSON.JSON_ListRooms)(json, New JsonSerializerSettings() With {
                 .MissingMemberHandling = MissingMemberHandling.Ignore
             })

                If responsenocontent.StatusCode = HttpStatusCode.OK Then
                    lr.JSON = JToken.Parse(json)
                    Return lr

                Else
                    Throw ExceptionCls.CreateException(lr._ErrorMessage, responsenocontent.StatusCode)
                End If


            End Using

        End Using

    End Function

#End Region

#Region "Initialize Upload"
    ''' <summary>
    ''' Posts a CreateFileUploadRequest to open an upload named name in parentID. Unlike
    ''' CreateFolders, only 201 Created succeeds, so a 409 Conflict throws instead of returning
    ''' AlreadyExists.
    ''' </summary>
    Public Async Function FileUploadInit(ByVal name As String, ByVal parentID As String) As Task(Of JSON.JSON_CreateNewFolder) Implements IClient.FileUploadInit

        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Using client As New HttpClient()
            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
            client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", ConnectionSettings.authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("PRILATEC")
            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = System.Threading.Timeout.InfiniteTimeSpan

            Dim msg As New HttpRequestMessage()
            msg.Method = HttpMethod.Post
            msg.RequestUri = New Uri(ConnectionSettings.APIbase & "nodes/files/uploads")

            Dim c As New CreateFileUploadRequest() With {
                .name = name,
                .parentId = parentID
            }

            msg.Content = New StringContent(JsonConvert.SerializeObject(c), Encoding.UTF8, "application/json")

            Dim responsenocontent As HttpResponseMessage = Await client.SendAsync(msg, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            ' The reply holds the upload channel (uploadId, uploadUrl, token: JSON_GetUploadLink) in JSON.
            Using response As HttpContent = responsenocontent.Content
                Dim jsonText As String = Await response.ReadAsStringAsync()
                ' The reply is typed as JSON_CreateNewFolder, so callers reach the upload fields
                ' through the full JToken stored in cf.JSON.
                Dim cf As JSON.JSON_CreateNewFolder = JsonConvert.DeserializeObject(Of JSON.JSON_CreateNewFolder)(jsonText)
                If responsenocontent.StatusCode = HttpStatusCode.Created Then
                    cf.JSON = JToken.Parse(jsonText)
                    cf.Success = True
                    Return cf
                Else
                    Throw ExceptionCls.CreateException(cf._ErrorMessage, responsenocontent.StatusCode)
                End If
            End Using

        End Using

    End Function
#End Region

End Class
