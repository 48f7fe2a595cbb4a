' Wraps folder and file operations of the MediaFire REST API as async methods on the partial
' MClient class. Each request method fills a dictionary of query arguments, starting with the
' shared authToken session and a JSON response format. It appends that dictionary through
' FMutilities.AsQueryString to APIbase plus an endpoint path, then sends a body-less POST through
' a fresh HttpClient. The reply text is deserialized into a typed JSON_ class before the status is
' checked, so the same object serves as the result on HTTP 200 and as the error source otherwise,
' where ExceptionCls.CreateException turns its message and status into a thrown exception.
' Folder_TrashMultiple instead joins its keys and hands them to TrashFolder.
Imports System.Net
Imports System.Net.Http
Imports MediafireSDK.Enums
Imports MediafireSDK.InternalEnums
Imports MediafireSDK.JSON
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class MClient
    Implements IClient

    ''' <summary>
    ''' Collapses the keys into one comma-separated argument, so {"k1","k2"} becomes "k1,k2" in a
    ''' single TrashFolder call, whose result is returned unchanged.
    ''' </summary>
    Public Async Function Folder_TrashMultiple(folderKeys As IEnumerable(Of String)) As Task(Of JSON.JSON_CopyFolder)
        Return Await TrashFolder(String.Join(",", folderKeys))
    End Function

    ''' <summary>
    ''' Move a folder into a different parent folder
    ''' </summary>
    ''' <param name="folderKey">Folder to be moved</param>
    ''' <param name="target_ParentKey">ParentFolder to be moved into</param>
    ''' <returns></returns>
    Public Async Function Folder_Move(folderKey As String, target_ParentKey As String) As Task(Of JSON.JSON_MoveFolder) Implements IClient.Folder_Move
        ' Pairs are added in the order they are handed to AsQueryString; authToken is read at call
        ' time, so whatever session the client holds at that moment is used.
        Dim uriArguments As New Dictionary(Of String, String)
        uriArguments.Add("session_token", authToken)
        ' Asking for json is what lets JsonConvert parse the reply body further down.
        uriArguments.Add("response_format", "json")
        uriArguments.Add("folder_key", folderKey)
        uriArguments.Add("target_folder_key", target_ParentKey)

        ' A new HttpClient is created and disposed on every call; nothing network-related is kept
        ' between calls to this method or the others in the class.
        Using httpclient As New HttpClient
            Dim request As New HttpRequestMessage
            ' Every argument travels in the URL query; the POST request itself is sent without
            ' content.
            request.RequestUri = New Uri(APIbase & "folder/move.php" & FMutilities.AsQueryString(uriArguments))
            request.Method = HttpMethod.Post

            ' ResponseContentRead makes the task complete only after the whole body is buffered,
            ' and ConfigureAwait(False) lets the method continue off the caller's synchronization
            ' context.
            Using response As HttpResponseMessage = Await httpclient.SendAsync(request, HttpCompletionOption.ResponseContentRead) _
                .ConfigureAwait(False)

                Using HttpContent As HttpContent = response.Content
                    Dim responseStr As String = Await HttpContent.ReadAsStringAsync()

                    Dim Settings As New JsonSerializerSettings

                    ' Reply properties with no matching member in the target class are skipped
                    ' instead of raising a serialization error, so extra fields sent by the API do
                    ' not break parsing.
                    Settings.MissingMemberHandling = MissingMemberHandling.Ignore
                    ' Deserializing before the status check is required because the error branch
                    ' below reads its message from this same object.
                    Dim objT As JSON_MoveFolder = JsonConvert.DeserializeObject(Of JSON_MoveFolder)(responseStr, Settings)

                    If response.StatusCode = HttpStatusCode.OK Then

                        ' On success the raw reply is also parsed into a JToken and attached,
                        ' giving callers access to fields the typed class does not map.
                        objT.JSON = JToken.Parse(responseStr)
                        Return objT
                    Else
                        ' Any status other than exactly 200, including other 2xx codes, takes this
                        ' branch; the thrown exception carries the API's error message together
                        ' with the HTTP status.
                        Throw ExceptionCls.CreateException(objT.response._ErrorMessage, response.StatusCode)
                    End If
                End Using
            End Using

        End Using
    End Function

    Public Async Function Folder_Update(folderKey As String, privacy As Privacy) As Task(Of JSON.JSON_MoveFolder)
        Dim uriArguments As New Dictionary(Of String, String)
        uriArguments.Add("session_token", authToken)
        uriArguments.Add("response_format", "json")
        uriArguments.Add("folder_key", folderKey)
        uriArguments.Add("", privacy.ToString())
        uriArguments.Add("", "")

        Using httpclient As New HttpClient
            Dim request As New HttpRequestMessage
            request.RequestUri = New Uri(APIbase & "folder/move.php" & FMutilities.AsQueryString(uriArguments))
            request.Method = HttpMethod.Post

            Using response As HttpResponseMessage = Await httpclient.SendAsync(request, HttpCompletionOption.ResponseContentRead) _
                .ConfigureAwait(False)

                Using HttpContent As HttpContent = response.Content
                    Dim responseStr As String = Await HttpContent.ReadAsStringAsync()

                    Dim Settings As New JsonSerializerSettings

                    Settings.MissingMemberHandling = MissingMemberHandling.Ignore
                    Dim objT As JSON_MoveFolder = JsonConvert.DeserializeObject(Of JSON_MoveFolder)(responseStr, Settings)

                    If response.StatusCode = HttpStatusCode.OK Then

                        objT.JSON = JToken.Parse(responseStr)
                        Return objT
                    Else
                        Throw ExceptionCls.CreateException(objT.response._ErrorMessage, response.StatusCode)
                    End If
                End Using
            End Using

        End Using
    End Function

    ''' <summary>
    ''' Copies one file, named by its quick key, into the folder given by target_ParentQuickKey,
    ''' which is sent under the folder_key argument.
    ''' </summary>
    Public Async Function File_Copy(quickKey As String, target_ParentQuickKey As String) As Task(Of JSON_CopyFile) Implements IClient.File_Copy
        Dim uriArguments As New Dictionary(Of String, String)
        uriArguments.Add("session_token", authToken)
        uriArguments.Add("response_format", "json")
        uriArguments.Add("quick_key", quickKey)
        uriArguments.Add("folder_key", target_ParentQuickKey)

        Using httpclient As New HttpClient
            Dim request As New HttpRequestMessage
            request.RequestUri = New Uri(APIbase & "file/copy.php" & FMutilities.AsQueryString(uriArguments))
            request.Method = HttpMethod.Post

            Using response As HttpResponseMessage = Await httpclient.SendAsync(request, HttpCompletionOption.ResponseContentRead) _
                .ConfigureAwait(False)

                Using HttpContent As HttpContent = response.Content
                    Dim responseStr As String = Await HttpContent.ReadAsStringAsync()

                    Dim Settings As New JsonSerializerSettings

                    Settings.MissingMemberHandling = MissingMemberHandling.Ignore
                    Dim objT As JSON_CopyFile = JsonConvert.DeserializeObject(Of JSON_CopyFile)(responseStr, Settings)

                    If response.StatusCode = HttpStatusCode.OK Then

                        objT.JSON = JToken.Parse(responseStr)
                        Return objT
                    Else
                        Throw ExceptionCls.CreateException(objT.response._ErrorMessage, response.StatusCode)
                    End If
                End Using
            End Using

        End Using
    End Function

    Public Async Function File_CopyMultiple(quickKeys As IEnumerable(Of String), target_ParentQuickKey As String) As Task(Of JSON_CopyFile) Implements IClient.File_CopyMultiple
        Dim uriArguments As New Dictionary(Of String, String)
        uriArguments.Add("session_token", authToken)
        uriArguments.Add("response_format", "json")
        ' Many files share one request: keys {"q1","q2","q3"} are sent as quick_key=q1,q2,q3 to
        ' the same copy endpoint File_Copy uses, and a single JSON_CopyFile is returned for the
        ' whole batch.
        uriArguments.Add("quick_key", String.Join(",", quickKeys))
        uriArguments.Add("folder_key", target_ParentQuickKey)

        Using httpclient As New HttpClient
            Dim request As New HttpRequestMessage
            request.RequestUri = New Uri(APIbase & "file/copy.php" & FMutilities.AsQueryString(uriArguments))
            request.Method = HttpMethod.Post

            Using response As HttpResponseMessage = Await httpclient.SendAsync(request, HttpCompletionOption.ResponseContentRead) _
                .ConfigureAwait(False)

                Using HttpContent As HttpContent = response.Content
                    Dim responseStr As String = Await HttpContent.ReadAsStringAsync()

                    Dim Settings As New JsonSerializerSettings

                    Settings.MissingMemberHandling = MissingMemberHandling.Ignore
                    Dim objT As JSON_CopyFile = JsonConvert.DeserializeObject(Of JSON_CopyFile)(responseStr, Settings)

                    If response.StatusCode = HttpStatusCode.OK Then

                        objT.JSON = JToken.Parse(responseStr)
                        Return objT
                    Else
                        Throw ExceptionCls.CreateException(objT.response._ErrorMessage, response.StatusCode)
                    End If
                End Using
            End Using

        End Using
    End Function

    ''' <summary>
    ''' Follows the same request and error flow as the copy methods but targets the move endpoint
    ''' and maps the reply to JSON_NoResponse; unlike its neighbours it is not bound to an IClient
    ''' member.
    ''' </summary>
    Public Async Function File_Move(quickKey As String, target_ParentKey As String) As Task(Of JSON_NoResponse)
        Dim uriArguments As New Dictionary(Of String, String)
        uriArguments.Add("session_token", authToken)
        uriArguments.Add("response_format", "json")
        uriArguments.Add("quick_key", quickKey)
        uriArguments.Add("folder_key", target_ParentKey)

        Using httpclient As New HttpClient
            Dim request As New HttpRequestMessage
            request.RequestUri = New Uri(APIbase & "file/move.php" & FMutilities.AsQueryString(uriArguments))
            request.Method = HttpMethod.Post

            Using response As HttpResponseMessage = Await httpclient.SendAsync(request, HttpCompletionOption.ResponseContentRead) _
                .ConfigureAwait(False)

                Using HttpContent As HttpContent = response.Content
                    Dim responseStr As String = Await HttpContent.ReadAsStringAsync()

                    Dim Settings As New JsonSerializerSettings

                    Settings.MissingMemberHandling = MissingMemberHandling.Ignore
                    Dim objT As JSON_NoResponse = JsonConvert.DeserializeObject(Of JSON_NoResponse)(responseStr, Settings)

                    If response.StatusCode = HttpStatusCode.OK Then

                        ' Even though the typed result is JSON_NoResponse, the raw JToken is still
                        ' attached, so the full reply stays readable to the caller.
                        objT.JSON = JToken.Parse(responseStr)
                        Return objT
                    Else
                        Throw ExceptionCls.CreateException(objT.response._ErrorMessage, response.StatusCode)
                    End If
                End Using
            End Using

        End Using
    End Function

End Class
