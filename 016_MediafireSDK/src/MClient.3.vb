Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports Newtonsoft.Json

Partial Public Class MClient
    Implements IClient

    ''' <summary>
    ''' Creates a new folder in account's root or inside a specified folder.
    ''' </summary>
    ''' <param name="parentKey">Only in Premium Level:  If defined, the new folder will be created in the specified directory. 
    ''' This parameter can be either a download key for a folder, a parent key, or a Folder path. If not provided, 
    ''' the folder will be created in the root of Account.</param>
    ''' <param name="newFolderName">This parameter is only used with UTF-8 encoded folder names, otherwise it should be left empty. 
    ''' It contains the encoded version of folder name. When MediaFire API specifies the maximum length of folder_name, 
    ''' this applies to the binary or encoded version of folder_name (the one found in this parameter).</param>
    ''' <param name="isHidden">
    ''' If set to 1, the folder will be hidden in user's view of folder tree. 
    ''' Default is 0.</param>
    ''' <returns></returns>
    Async Function createNewFolder(ByVal parentKey As String, newFolderName As String, Optional isHidden As Boolean = False) As Task(Of JSON.JSON_CreateNewFolder)

        ' Every option goes in the URL query string, and the POST body stays empty. Each key may
        ' be added only once.
        Dim _postOptions As New Dictionary(Of String, String)
        _postOptions.Add(C.authToken, INFO.authToken)
        _postOptions.Add(C.responseFormat, r.JSON)
        ' A Nothing parentKey is still added, holding Nothing as its value.
        _postOptions.Add(C.parent_key, parentKey)
        ' The hidden flag is always sent explicitly, as r.yes or r.no.
        _postOptions.Add(C.hidden, If(isHidden, r.yes, r.no))
        _postOptions.Add(C.foldername, newFolderName)

        Dim content As HttpContent
        Dim rcontent As Task(Of String)
        Dim rstring As String
        Dim rJSON As JSON.JSON_CreateNewFolder
        Dim JSetings As JsonSerializerSettings
        ' A new HttpClient is created for each call and disposed when the call ends.
        Using mfAPI As New HttpClient
            Dim request As New HttpRequestMessage
            request.RequestUri = New Uri(INFO.APIbase & M.CreateFolder & FMutilities.AsQueryString(_postOptions))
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
                    ' Deserialized before the status check so a failed reply can supply its error
                    ' message. Unknown fields are ignored.
                    rJSON = JsonConvert.DeserializeObject(Of JSON.JSON_CreateNewFolder)(rstring, JSetings)

                    ' Any status other than 200 raises with the reply's error message and the HTTP
                    ' status code.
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
