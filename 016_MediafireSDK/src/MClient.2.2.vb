' Retrieves a folder's metadata from the MediaFire API. FolderMetadataS forwards to FolderMetadata
' with an empty key. FolderMetadata builds the request parameters and encodes them onto the URL.
' It sends a POST with a fresh HttpClient and turns the JSON body into a typed result or an
' exception. The session token is read from shared INFO state, so it must be set before either
' call.
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports Newtonsoft.Json

Partial Public Class MClient
    Implements IClient

#Region "Get folder metadata"
    ''' <summary>
    ''' Returns status and the size of the folder.
    ''' </summary>
    ''' <param name="folderKey">Not used.</param>
    ''' <returns></returns>
    Public Async Function FolderMetadataS(Optional folderKey As String = Nothing) As Task(Of JSON.JSON_GetFolderMetadata) Implements IClient.FolderMetadataS

        Dim rJSON As JSON.JSON_GetFolderMetadata = Await FolderMetadata("")
        Return rJSON

    End Function

    ''' <summary>
    ''' Returns status and the size of the folder.
    ''' </summary>
    ''' <param name="folderKey">Folder key.</param>
    ''' <returns></returns>
    Public Async Function FolderMetadata(Optional folderKey As String = Nothing) As Task(Of JSON.JSON_GetFolderMetadata) Implements IClient.FolderMetadata

        ' All parameters travel in the URL query string built from this dictionary, not in the
        ' POST body; Add throws if a key repeats.
        Dim _postOptions As New Dictionary(Of String, String)
        _postOptions.Add(C.authToken, INFO.authToken)
        _postOptions.Add(C.responseFormat, r.JSON)
        _postOptions.Add(C.folder_key, folderKey)
        _postOptions.Add(C.fast_search, r.yes)

        Dim content As HttpContent
        Dim rcontent As Task(Of String)
        Dim rstring As String
        Dim rJSON As JSON.JSON_GetFolderMetadata
        Dim JSetings As JsonSerializerSettings
        Using mfAPI As New HttpClient
            Dim request As New HttpRequestMessage
            request.RequestUri = New Uri(INFO.APIbase & M.FolderMetadata & FMutilities.AsQueryString(_postOptions))
            request.Method = HttpMethod.Post
            'API CALL SUCCESS
            Using postResponse = Await mfAPI.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                'API DATA
                content = postResponse.Content

                Using content

                    rcontent = content.ReadAsStringAsync()
                    rstring = Await rcontent
                    JSetings = New JsonSerializerSettings
                    JSetings.MissingMemberHandling = MissingMemberHandling.Ignore
                    ' The body is deserialized before the status check so that an error response
                    ' can still supply its error message; unknown JSON members are ignored rather
                    ' than causing a failure.
                    rJSON = JsonConvert.DeserializeObject(Of JSON.JSON_GetFolderMetadata)(rstring, JSetings)

                    If (postResponse.StatusCode = Net.HttpStatusCode.OK) Then
                        ' The raw parsed token is attached so callers can read fields the typed
                        ' class does not declare.
                        rJSON.JSON = Newtonsoft.Json.Linq.JToken.Parse(rstring)
                        Return rJSON
                    Else
                        ' Any status other than 200, including other 2xx codes, ends in an
                        ' exception carrying the API's error text and the HTTP status.
                        Throw ExceptionCls.CreateException(rJSON.response._ErrorMessage, postResponse.StatusCode)
                    End If
                End Using
            End Using
        End Using

    End Function
#End Region


End Class
