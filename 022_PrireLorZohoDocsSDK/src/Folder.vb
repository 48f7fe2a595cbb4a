' Wraps folder operations of a remote document service as asynchronous HTTP calls: create, rename,
' trash, move, copy and permanent delete. Every method follows one pattern. It builds a dictionary
' of query parameters, including a fixed pair and the shared AuthInfo.Token. ZhOutilities.QueryStr
' turns that dictionary into a query string, which is appended to a fixed base address. The method
' then posts a request with no body using a fresh HttpClient and deserializes the response text
' into an operation-specific JSON_ type. Nothing is kept between calls except the process-wide TLS
' setting and the token read from AuthInfo.
Imports System.Net
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports PrireLor.ZohoDocsSDK.JSON
Namespace PrireLor.ZohoDocsSDK
''' <summary>
''' Holds no fields, so its methods can be called in any order or concurrently. Each one reads
''' AuthInfo.Token when it is called, so a token changed elsewhere applies to the next request.
''' </summary>
Public Class Folder
    Implements IFolder


    ''' <summary>
    ''' Create New folder
    ''' </summary>
    ''' <param name="Tok_Auth">Access Token</param>
    ''' <param name="ParentFolder_OPT">Parent Folder</param>
    ''' <param name="Folder">New Folder Name</param>
    ''' <param name="Description_OPT">New Folder Description</param>
    ''' <returns>JSON_CreateNewFolder type</returns>
    Public Async Function CreateNewFolder_Async(Tok_Auth As String, ParentFolder_OPT As String, Folder As String, Description_OPT As String) As Task(Of JSON_CreateNewFolder) Implements IFolder.CreateNewFolder_Async
        ' Assigning SecurityProtocol is process-wide: it limits every later ServicePointManager
        ' connection in the application to TLS 1.2, not just this request.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        ' Dictionary.Add throws ArgumentException on a duplicate key, so each parameter name can
        ' be added only once per request.
        Dim parameters As New Dictionary(Of String, String)
        parameters.Add("STR_3247", "STR_3258")
        parameters.Add("STR_3273", AuthInfo.Token)
        parameters.Add("STR_4504", Folder)
        ' The parent key is added only when a parent is given; with Nothing, the query omits that
        ' key entirely.
        If ParentFolder_OPT IsNot Nothing Then
            parameters.Add("STR_4525", ParentFolder_OPT)
        End If
        ' A new HttpClient is created and disposed on each call. The request has no content, so
        ' every value travels in the query string.
        Using client As New HttpClient()
            Dim request As New HttpRequestMessage()
            request.RequestUri = New Uri("STR_4554" & ZhOutilities.QueryStr(parameters))
            request.Method = HttpMethod.Post
            ' ResponseContentRead makes SendAsync complete only after the whole body is buffered,
            ' so the read below works on data already received.
            Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As HttpContent = response.Content
                    Dim responseText As String = Await content.ReadAsStringAsync()
                    ' The body is deserialized before the status check, so on failure the same
                    ' typed object would hold whatever error fields the service returned.
                    Dim result As JSON_CreateNewFolder = JsonConvert.DeserializeObject(Of JSON_CreateNewFolder)(responseText)
                    If response.IsSuccessStatusCode Then
                        Return result
                    End If
                End Using
            End Using
        End Using
        ' A non-success status is not thrown here, unlike the other methods in this class. The
        ' parsed result is dropped and the caller receives Nothing, so callers of creation must
        ' check for Nothing.
        Return Nothing
    End Function


    ''' <summary>
    ''' Rename folder
    ''' </summary>
    ''' <param name="Tok_Auth">Access Token</param>
    ''' <param name="FolderID"><para>FolderID</para></param>
    ''' <param name="NewName">New Name</param>
    ''' <returns>JSON_RenameFolder type</returns>
    Public Async Function RenameFolder_Async(Tok_Auth As String, ByVal FolderID As String, ByVal NewName As String) As Task(Of JSON_RenameFolder) Implements IFolder.RenameFolder_Async
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim parameters As New Dictionary(Of String, String)
        parameters.Add("STR_3247", "STR_3258")
        parameters.Add("STR_3273", AuthInfo.Token)
        ' Rename sends the folder id key and reuses the name key from creation, this time filled
        ' with the new name.
        parameters.Add("STR_3399", FolderID)
        parameters.Add("STR_4504", NewName)
        Using client As New HttpClient()
            Dim request As New HttpRequestMessage()
            request.RequestUri = New Uri("STR_4651" & ZhOutilities.QueryStr(parameters))
            request.Method = HttpMethod.Post
            Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As HttpContent = response.Content
                    Dim responseText As String = Await content.ReadAsStringAsync()
                    Dim result As JSON_RenameFolder = JsonConvert.DeserializeObject(Of JSON_RenameFolder)(responseText)
                    If response.IsSuccessStatusCode Then
                        ' On success, the raw response is also parsed into a JToken and stored on
                        ' result.JSON, so callers can reach fields the typed class does not map.
                        result.JSON = JToken.Parse(responseText)
                        Return result
                    End If
                    ' A failure becomes an exception built from the error object nested in
                    ' result.response plus the numeric status as text. For example,
                    ' HttpStatusCode.NotFound gives CInt 404 and the string "404".
                    Throw ExceptionCls.CreateException(result.response.Error, CStr(CInt(response.StatusCode)))
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Trash folder
    ''' </summary>
    ''' <param name="Tok_Auth">Access Token</param>
    ''' <param name="FolderID"><para>FolderID</para></param>
    ''' <returns>JSON_TrashFolder type</returns>
    Public Async Function TrashFolder_Async(Tok_Auth As String, ByVal FolderID As String) As Task(Of JSON_TrashFolder) Implements IFolder.TrashFolder_Async
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim parameters As New Dictionary(Of String, String)
        parameters.Add("STR_3247", "STR_3258")
        parameters.Add("STR_3273", AuthInfo.Token)
        ' Trash takes only the folder id. Its failure path reads result.response.Error, the same
        ' as rename.
        parameters.Add("STR_3399", FolderID)
        Using client As New HttpClient()
            Dim request As New HttpRequestMessage()
            request.RequestUri = New Uri("STR_4748" & ZhOutilities.QueryStr(parameters))
            request.Method = HttpMethod.Post
            Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As HttpContent = response.Content
                    Dim responseText As String = Await content.ReadAsStringAsync()
                    Dim result As JSON_TrashFolder = JsonConvert.DeserializeObject(Of JSON_TrashFolder)(responseText)
                    If response.IsSuccessStatusCode Then
                        result.JSON = JToken.Parse(responseText)
                        Return result
                    End If
                    Throw ExceptionCls.CreateException(result.response.Error, CStr(CInt(response.StatusCode)))
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Move folder
    ''' </summary>
    ''' <param name="Tok_Auth">Access Token</param>
    ''' <param name="FolderID"><para>FolderID</para></param>
    ''' <param name="NewParentFolderID">NewParent FolderID</param>
    ''' <returns>JSON_MoveFolder type</returns>
    Public Async Function MoveFolder_Async(Tok_Auth As String, ByVal FolderID As String, ByVal NewParentFolderID As String) As Task(Of JSON_MoveFolder) Implements IFolder.MoveFolder_Async
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim parameters As New Dictionary(Of String, String)
        parameters.Add("STR_3247", "STR_3258")
        parameters.Add("STR_3273", AuthInfo.Token)
        parameters.Add("STR_3399", FolderID)
        ' The new parent id goes under its own key. Copy uses the same key for its destination.
        parameters.Add("STR_4843", NewParentFolderID)
        ' Move is the only method here that also sends the Tok_Auth argument, under a separate
        ' key, alongside AuthInfo.Token.
        parameters.Add("STR_4868", Tok_Auth)
        Using client As New HttpClient()
            Dim request As New HttpRequestMessage()
            request.RequestUri = New Uri("STR_4905" & ZhOutilities.QueryStr(parameters))
            request.Method = HttpMethod.Post
            Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As HttpContent = response.Content
                    Dim responseText As String = Await content.ReadAsStringAsync()
                    Dim result As JSON_MoveFolder = JsonConvert.DeserializeObject(Of JSON_MoveFolder)(responseText)
                    If response.IsSuccessStatusCode Then
                        result.JSON = JToken.Parse(responseText)
                        Return result
                    End If
                    ' Move, copy and delete take the error from the top-level TheError property
                    ' rather than from a nested response object, matching the shape of their JSON_
                    ' types.
                    Throw ExceptionCls.CreateException(result.TheError, CStr(CInt(response.StatusCode)))
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Copy folder
    ''' </summary>
    ''' <param name="Tok_Auth">Access Token</param>
    ''' <param name="FolderID"><para>FolderID</para></param>
    ''' <param name="NewParentFolderID">NewParent FolderID</param>
    ''' <param name="NewName">New Name</param>
    ''' <returns>JSON_CopyFolder type</returns>
    Public Async Function CopyFolder_Async(ByVal Tok_Auth As String, FolderID As String, NewParentFolderID As String, NewName As String) As Task(Of JSON_CopyFolder) Implements IFolder.CopyFolder_Async
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim parameters As New Dictionary(Of String, String)
        parameters.Add("STR_3247", "STR_3258")
        parameters.Add("STR_3273", AuthInfo.Token)
        ' Copy sends the source folder id and the destination parent id, then posts to its own
        ' base address.
        parameters.Add("STR_3399", FolderID)
        parameters.Add("STR_4843", NewParentFolderID)
        Using client As New HttpClient()
            Dim request As New HttpRequestMessage()
            request.RequestUri = New Uri("STR_4998" & ZhOutilities.QueryStr(parameters))
            request.Method = HttpMethod.Post
            Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As HttpContent = response.Content
                    Dim responseText As String = Await content.ReadAsStringAsync()
                    Dim result As JSON_CopyFolder = JsonConvert.DeserializeObject(Of JSON_CopyFolder)(responseText)
                    If response.IsSuccessStatusCode Then
                        ' The JToken snapshot is set only on success; on the failure path
                        ' result.JSON stays as deserialization left it, because the method throws.
                        result.JSON = JToken.Parse(responseText)
                        Return result
                    End If
                    Throw ExceptionCls.CreateException(result.TheError, CStr(CInt(response.StatusCode)))
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Delete permanently folder
    ''' </summary>
    ''' <param name="Tok_Auth">Access Token</param>
    ''' <param name="FolderID"><para>FolderID</para></param>
    ''' <returns>JSON_DeleteFolder type</returns>
    Public Async Function DeleteFolder_Async(Tok_Auth As String, FolderID As String) As Task(Of JSON_DeleteFolder) Implements IFolder.DeleteFolder_Async
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim parameters As New Dictionary(Of String, String)
        parameters.Add("STR_3247", "STR_3258")
        parameters.Add("STR_3273", AuthInfo.Token)
        parameters.Add("STR_3399", FolderID)
        Using client As New HttpClient()
            Dim request As New HttpRequestMessage()
            ' Permanent delete posts the same three parameters as trash but to a different base
            ' address, so only the address decides whether the folder is trashed or removed.
            request.RequestUri = New Uri("STR_5091" & ZhOutilities.QueryStr(parameters))
            request.Method = HttpMethod.Post
            Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As HttpContent = response.Content
                    Dim responseText As String = Await content.ReadAsStringAsync()
                    Dim result As JSON_DeleteFolder = JsonConvert.DeserializeObject(Of JSON_DeleteFolder)(responseText)
                    If response.IsSuccessStatusCode Then
                        result.JSON = JToken.Parse(responseText)
                        Return result
                    End If
                    ' As in move and copy, the thrown exception carries TheError and the status
                    ' code text, such as "401" for HttpStatusCode.Unauthorized.
                    Throw ExceptionCls.CreateException(result.TheError, CStr(CInt(response.StatusCode)))
                End Using
            End Using
        End Using
    End Function

End Class
End Namespace
