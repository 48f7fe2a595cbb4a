' Moves a file or folder to another storage node by POSTing a JSON move request to the REST API
' and turning the reply into a metadata object. MoveFile and MoveFolder each build the request the
' same way: a fresh HttpClient carrying the instance's authToken, a URL made from APIbase and the
' target node id, and a one-item list holding the source id and new name. Both deserialize the
' body before checking the status. They then either mark the result successful or throw through
' ExceptionCls. MoveNodeEX and MoveFileCallS expose MoveFile through IClient, the first blocking
' and the second awaiting.
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports PrilaTec.JSON


Partial Public Class DClient
    Implements IClient

     ''' <summary>
     ''' Builds and sends one move request for a single node and returns its parsed metadata, or
     ''' throws on any status other than 200 or 201.
     ''' </summary>
     Async Function MoveFile(node_id As String, differentStorageNodeId As Integer, newFolderName As String, Overwrite As Boolean?) As Task(Of JSON_FileMetadata)

        ' ServicePointManager is process-wide, so each call forces TLS 1.2 for every connection
        ' the process opens.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Using client = New HttpClient()

            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
            client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", Me.authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd(DClient.UserAgent)
            ' Each request asks the server to drop the connection, and with an infinite timeout a
            ' stalled call waits until the server responds or the connection fails.
            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = System.Threading.Timeout.InfiniteTimeSpan

            Dim request = New System.Net.Http.HttpRequestMessage

            request.Method = HttpMethod.Post
            ' Move_FileUrlPath is filled with the target node id, so the destination travels in
            ' the URL and the source id travels in the body.
            request.RequestUri = New Uri(Me.APIbase & String.Format(DClient.Move_FileUrlPath, differentStorageNodeId))
            Dim Payload = New MoveRequest

            Dim MFI = New MoveFileItem
            MFI.id = node_id
            MFI.name = newFolderName
            Dim NewList As New List(Of MoveFileItem)

            NewList.Add(MFI)

            Payload.Items = NewList
            ' A set value is sent as the text of the Boolean, "True" or "False"; an unset value
            ' leaves the flag as Nothing.
            Payload.OverwriteFlag = If(Overwrite.HasValue, Overwrite.ToString(), Nothing)

            Dim RequestBody = JsonConvert.SerializeObject(Payload)
            request.Content = New StringContent(RequestBody, System.Text.Encoding.UTF8, "application/json")

            Dim response As Task(Of HttpResponseMessage) = client.SendAsync(request, HttpCompletionOption.ResponseContentRead)

            Dim innerResponse = Await response.ConfigureAwait(False)

            Using content = innerResponse.Content

                Dim RequestResultString = Await content.ReadAsStringAsync
                ' Error replies are parsed into the same type, which is how _ErrorMessage becomes
                ' available for the exception below.
                Dim NewFileMetaData = JsonConvert.DeserializeObject(Of JSON_FileMetadata)(RequestResultString)

                If innerResponse.StatusCode = HttpStatusCode.OK OrElse innerResponse.StatusCode = HttpStatusCode.Created Then

                    ' The raw reply is kept as a JToken so callers can read fields the typed class
                    ' does not map.
                    NewFileMetaData.JSON = JToken.Parse(RequestResultString)
                    NewFileMetaData.Success = True
                    Return NewFileMetaData
                Else

                    ' The status code goes into the exception along with the server's message.
                    Throw ExceptionCls.CreateException(NewFileMetaData._ErrorMessage, innerResponse.StatusCode)

                End If

            End Using

        End Using

    End Function
    ''' <summary>
    ''' Blocks on the async move via Result, so a thrown exception reaches the caller wrapped in an
    ''' AggregateException; the integer node id is sent as its string form.
    ''' </summary>
    Function MoveNodeEX(filename As String, nodeId As Integer, targetNodeId As Integer, Overwrite As Boolean?) As JSON_FileMetadata Implements IClient.MoveNodeEX

        Return MoveFile(CStr(nodeId), targetNodeId, filename, Overwrite).Result

    End Function
    ''' <summary>
    ''' Fulfils IClient.MoveFile by awaiting MoveFile and returning its metadata unchanged.
    ''' </summary>
    Async Function MoveFileCallS(node_id As String, differentStorageNodeId As Integer, newFolderName As String, Overwrite As Boolean?) As Task(Of JSON_FileMetadata) Implements IClient.MoveFile


        Dim Result = Await MoveFile(node_id, differentStorageNodeId, newFolderName, Overwrite)

        Return Result

    End Function
     ''' <summary>
     ''' Same flow as MoveFile, but the reply is deserialized as folder metadata.
     ''' </summary>
     Async Function MoveFolder(folder_id As String, differentStorageNodeId As Integer, newFolderName As String, Overwrite As Boolean?) As Task(Of JSON_FolderMetadata)

        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Using client = New HttpClient()

            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
            client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", Me.authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd(DClient.UserAgent)
            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = System.Threading.Timeout.InfiniteTimeSpan

            Dim request = New System.Net.Http.HttpRequestMessage

            request.Method = HttpMethod.Post
            ' Uses the same Move_FileUrlPath as the file move, so the request differs only in how
            ' the reply is typed.
            request.RequestUri = New Uri(Me.APIbase & String.Format(DClient.Move_FileUrlPath, differentStorageNodeId))
            Dim Payload = New MoveRequest

            Dim MFI = New MoveFileItem
            MFI.id = folder_id
            MFI.name = newFolderName
            Dim NewList As New List(Of MoveFileItem)

            NewList.Add(MFI)

            Payload.Items = NewList
            Payload.OverwriteFlag = If(Overwrite.HasValue, Overwrite.ToString(), Nothing)

            Dim RequestBody = JsonConvert.SerializeObject(Payload)
            request.Content = New StringContent(RequestBody, System.Text.Encoding.UTF8, "application/json")

            Dim response As Task(Of HttpResponseMessage) = client.SendAsync(request, HttpCompletionOption.ResponseContentRead)

            Dim innerResponse = Await response.ConfigureAwait(False)

            Using content = innerResponse.Content

                Dim RequestResultString = Await content.ReadAsStringAsync
                Dim NewFolderMetaData = JsonConvert.DeserializeObject(Of JSON_FolderMetadata)(RequestResultString)

                If innerResponse.StatusCode = HttpStatusCode.OK OrElse innerResponse.StatusCode = HttpStatusCode.Created Then

                    NewFolderMetaData.JSON = JToken.Parse(RequestResultString)
                    NewFolderMetaData.Success = True
                    Return NewFolderMetaData
                Else

                    Throw ExceptionCls.CreateException(NewFolderMetaData._ErrorMessage, innerResponse.StatusCode)

                End If

            End Using

        End Using

    End Function
End Class
