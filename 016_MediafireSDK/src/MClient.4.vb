Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports Newtonsoft.Json

Partial Public Class MClient
    Implements IClient

    ''' <summary>
    ''' This API call copies the specified folder to the target folder.
    ''' </summary>
    ''' <param name="folderkey">Folder keys of the folders to be copied, separated by comma. Maximum of 50 keys can be specified. 
    ''' Specified folders must be all in the same folder, other folders may be allowed in the future.</param>
    ''' <param name="foldername">Not used.</param>
    ''' <param name="destinationFolderKey">Optional. The key of the target folder. If not provided, 
    ''' the folder will be copied to the root of Account.</param>
    ''' <returns></returns>
    Public Async Function CopyFolder(ByVal folderkey As String, ByVal foldername As String, Optional destinationFolderKey As String = Nothing) As Task(Of JSON.JSON_CopyFolder)

        ' Options travel in the URL query string, and the POST body stays empty.
        Dim _postOptions As New Dictionary(Of String, String)
        _postOptions.Add(C.authToken, INFO.authToken)
        _postOptions.Add(C.responseFormat, r.JSON)
        _postOptions.Add(C.folder_key_src, folderkey)
        ' With no destination, the key is still added, holding Nothing.
        _postOptions.Add(C.folder_key_dst, destinationFolderKey)


        Dim content As HttpContent
        Dim rcontent As Task(Of String)
        Dim rstring As String
        Dim rJSON As JSON.JSON_CopyFolder
        Dim JSetings As JsonSerializerSettings
        Using mfAPI As New HttpClient
            Dim request As New HttpRequestMessage
            request.RequestUri = New Uri(INFO.APIbase & M.CopyFolder & FMutilities.AsQueryString(_postOptions))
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
                    ' Deserialized before the status check so the error path can read the reply's
                    ' message. Unknown members are ignored, and an empty body yields Nothing.
                    rJSON = JsonConvert.DeserializeObject(Of JSON.JSON_CopyFolder)(rstring, JSetings)

                    ' Only exactly 200 counts as success. The raw JSON is attached for fields the
                    ' typed class lacks.
                    If (postResponse.StatusCode = Net.HttpStatusCode.OK) Then
                        rJSON.JSON = Newtonsoft.Json.Linq.JToken.Parse(rstring)
                        Return rJSON
                    Else
                        Throw ExceptionCls.CreateException(rJSON.response._ErrorMessage, postResponse.StatusCode)
                    End If
                End Using
            End Using
        End Using

    End Function

End Class
