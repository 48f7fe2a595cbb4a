Imports System.Net.Http
Imports Newtonsoft.Json

Partial Public Class List : Implements IList


    '''<sumarry>
    '''List the contents of the folder.
    '''Returns metadata for all files and folders in a folder.
    '''</sumarry>
    ''' <param name="Path">The path in string format</param>
    ''' <param name="recursive">If true, the list folder operation will be applied recursively to all subfolders and the response will contain contents of all subfolders.</param>
    ''' <returns>JSON</returns>
    ''' <remarks>More info on dropbox api https://www.dropbox.com/developers/documentation/http/documentation </remarks>
    Public Async Function ListFolderContents(Path As String, recursive As Boolean) As Task(Of JSON.JSON_ListAllFiles) Implements IList.ListFolderContents
        ' Each call builds and disposes its own HttpClient. The bearer token is read from
        ' Dropbox.AccessToken on every call, so a changed token applies from the next request
        ' on.
        Using client As New HttpClient

            'Authorization header
            client.DefaultRequestHeaders.Add("Authorization", "Bearer " & Dropbox.AccessToken)

            Dim req As New HttpRequestMessage
            req.RequestUri = New Uri(HTTPS_API_dropbox_new_version & "list_folder")
            req.Method = HttpMethod.Post

            ' ResponseContentRead makes SendAsync finish only once the whole body is buffered,
            ' so the read below comes from memory. ConfigureAwait(False) lets the rest run
            ' without the caller's synchronization context.
            Dim response As HttpResponseMessage = Await client.SendAsync(req, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)


            ' Disposing the response and its content here also covers the paths that throw
            ' below.
            Using resp As HttpResponseMessage = response
                Using respContent As HttpContent = resp.Content
                    Dim text As String = Await respContent.ReadAsStringAsync
                    ' Debug.Print is compiled only into DEBUG builds, so release builds do not
                    ' write the reply out.
                    Debug.Print(text)

                    If resp.IsSuccessStatusCode Then
                        Dim result As JSON.JSON_ListAllFiles = JsonConvert.DeserializeObject(Of JSON.JSON_ListAllFiles)(text)
                        ' The raw reply is kept as a JToken beside the typed fields, so
                        ' properties the result class does not map can still be read.
                        result.JSON = Newtonsoft.Json.Linq.JToken.Parse(text)
                        Return result

                    Else
                        ' This method has no error_summary check. A failing body that is not
                        ' JSON makes DeserializeObject throw a Newtonsoft JsonReaderException
                        ' before any service exception is built.
                        Dim ERR = JsonConvert.DeserializeObject(Of JSON.JSON_ListAllFiles_ERRORS)(text)
                        Throw ExceptionCls.CreateException(ERR.error.tag, resp.StatusCode)

                    End If


                End Using
            End Using
        End Using
    End Function


    '''<sumarry>
    '''List the contents of the folder.
    '''Returns metadata for all files and folders in a folder.
    '''</sumarry>
    ''' <param name="Path">The path in string format</param>
    ''' <param name="Recursive">If true, the list folder operation will be applied recursively to all subfolders and the response will contain contents of all subfolders.</param>
    ''' <param name="IncludeMediaInfo">If true, FileMetadata.media_info is set for photo and video.</param>
    ''' <param name="IncludeDeleted">If true, the results will include entries for files and folders that used to exist but were deleted.</param>
    ''' <param name="IncludeHasExplicitSharedMembers">If true, the results will include a flag for each file indicating whether that file has any explicit members.</param>
    ''' <param name="IncludeMountedFolders">If true, the results will include entries under mounted folders.</param>
    ''' <param name="limit">The maximum number of results to return per request.</param>
    ''' <returns>JSON</returns>
    ''' <remarks>More info on dropbox api https://www.dropbox.com/developers/documentation/http/documentation </remarks>
    Public Async Function ListFolderContentsProgress(Path As String, Recursive As Boolean,
                                                     Optional IncludeMediaInfo As Boolean = False,
                                                     Optional IncludeDeleted As Boolean = False,
                                                     Optional IncludeHasExplicitSharedMembers As Boolean = False,
                                                     Optional IncludeMountedFolders As Boolean = False,
                                                     Optional limit As Object = Nothing) As Task(Of JSON.JSON_ListFolderResult) Implements IList.ListFolderContentsProgress
        ' Each call builds and disposes its own HttpClient. All listing options are sent in
        ' the JSON body, and the token is read fresh on every call.
        Using client As New HttpClient

            'Authorization header
            client.DefaultRequestHeaders.Add("Authorization", "Bearer " & Dropbox.AccessToken)
            client.DefaultRequestHeaders.TryAddWithoutValidation("Content-Type", "application/json")

            Dim req As New HttpRequestMessage
            req.RequestUri = New Uri(HTTPS_API_dropbox_new_version & "list_folder")
            req.Method = HttpMethod.Post


            Dim Body As New API_List_v2_Request
            Body.path = CStr(Dropbox.CheckPath(Path))
            Body.recursive = Recursive
            Body.include_media_info = IncludeMediaInfo
            Body.include_deleted = IncludeDeleted
            Body.include_has_explicit_shared_members = IncludeHasExplicitSharedMembers
            Body.include_mounted_folders = IncludeMountedFolders
            Body.limit = CInt(limit)

            'Assign request body
            Dim content As String = JsonConvert.SerializeObject(Body)
            ' StringContent puts Content-Type application/json with charset utf-8 on the body
            ' itself.
            req.Content = (New StringContent(content, System.Text.Encoding.UTF8, "application/json"))

            ' ResponseContentRead buffers the whole reply before SendAsync completes, and
            ' ConfigureAwait(False) drops the caller's synchronization context for what
            ' follows.
            Dim response As HttpResponseMessage = Await client.SendAsync(req, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            Using resp As HttpResponseMessage = response
                Using respContent As HttpContent = resp.Content
                    Dim text As String = Await respContent.ReadAsStringAsync
                    Debug.Print(text)
                    If resp.IsSuccessStatusCode Then
                        Dim result As JSON.JSON_ListFolderResult = JsonConvert.DeserializeObject(Of JSON.JSON_ListFolderResult)(text)
                        result.JSON = Newtonsoft.Json.Linq.JToken.Parse(text)
                        Return result
                    Else
                        ' Only a reply that contains error_summary is parsed as an error
                        ' object. Any other failing body goes into the exception unchanged,
                        ' with the HTTP status code.
                        If Not text.Contains("error_summary") Then
                            Throw ExceptionCls.CreateException(text, resp.StatusCode)
                        Else
                            Dim ERR = JsonConvert.DeserializeObject(Of JSON_ERRORS)(text)
                            Throw ExceptionCls.CreateException(ERR.error_summary, ERR.ErrorReason.Reason.ToString)
                        End If

                    End If

                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Once a cursor has been retrieved from mode https://www.dropbox.com/developers/documentation/http/documentation#files-list_folder, use this resource to continue fetching changes in the folder. The list_folder Operation differs from the /list_folder/continue operation in that /list_folder will fetch metadata about all files & folders, whereas the /list_folder/continue operation will only fetch metadata about files & folders that changed since the specified cursor.
    ''' </summary>
    ''' <param name="Cursor">The cursor </param>
    Public Async Function ListFolderContinue(Cursor As String) As Task(Of JSON.JSON_ListFolderResult) Implements IList.ListFolderContinue
        ' Only the cursor goes into the body; no path or listing options are sent with it.
        Using client As New HttpClient

            'Authorization header
            client.DefaultRequestHeaders.Add("Authorization", "Bearer " & Dropbox.AccessToken)
            client.DefaultRequestHeaders.TryAddWithoutValidation("Content-Type", "application/json")


            Dim req As New HttpRequestMessage
            req.RequestUri = New Uri(HTTPS_API_dropbox_new_version & "list_folder/continue")
            req.Method = HttpMethod.Post

            Dim Body As New API_List_v2_Request_Continue
            Body.cursor = Cursor

            'Assign request body
            Dim content As String = JsonConvert.SerializeObject(Body)
            ' StringContent puts Content-Type application/json with charset utf-8 on the body
            ' itself.
            req.Content = (New StringContent(content, System.Text.Encoding.UTF8, "application/json"))

            Dim response As HttpResponseMessage = Await client.SendAsync(req, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            Using resp As HttpResponseMessage = response
                Using respContent As HttpContent = resp.Content
                    Dim text As String = Await respContent.ReadAsStringAsync
                    If resp.IsSuccessStatusCode Then
                        Dim result As JSON.JSON_ListFolderResult = JsonConvert.DeserializeObject(Of JSON.JSON_ListFolderResult)(text)
                        result.JSON = Newtonsoft.Json.Linq.JToken.Parse(text)
                        Return result

                    Else
                        ' Same split as above: the error object is parsed only when the reply
                        ' names error_summary, otherwise the raw text and status code are
                        ' used.
                        If Not text.Contains("error_summary") Then
                            Throw ExceptionCls.CreateException(text, resp.StatusCode)

                        Else
                            Dim ERR = JsonConvert.DeserializeObject(Of JSON_ERRORS)(text)
                            Throw ExceptionCls.CreateException(ERR.error_summary, ERR.ErrorReason.Reason.ToString)
                        End If


                    End If

                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Requests a cursor for the latest changes in this folder and its children. You can then call Files.Lis.ListFolderContinuetFolderContinue() to get the changes, or return NULL if this folder has no new items.
    ''' </summary>
    ''' <param name="folder">The path in String format</param>
    ''' <param name="recursive">If true, the list folder operation will be applied recursively to all subfolders and the response will contain contents of all subfolders.</param>
    ''' <param name="includeDeleted">If true, the results will include entries for files and folders that used to exist but were deleted.</param>
    ''' <param name="IncludeMediaInfo">If true, FileMetadata.media_info Is set For photo And video.</param>
    ''' <param name="IncludeHasExplicitSharedMembers">If true, the results will include a flag for each file indicating whether that file has any explicit members.</param>
    ''' <param name="IncludeMountedFolders">If true, the results will include entries under mounted folders.</param>
    ''' <param name="limit">The maximum number of results to return per request.</param>
    Public Async Function ListFolderGetLatestCursor(folder As String, recursive As Boolean,
                   Optional includeDeleted As Boolean = False, Optional IncludeMediaInfo As Boolean = False, Optional IncludeHasExplicitSharedMembers As Boolean = False, Optional IncludeMountedFolders As Boolean = False, Optional limit As Integer? = Nothing) As Task(Of JSON.JSON_ListFolderResult) Implements IList.ListFolderGetLatestCursor
        Using client As New HttpClient

            'Authorization header
            client.DefaultRequestHeaders.Add("Authorization", "Bearer " & Dropbox.AccessToken)
            client.DefaultRequestHeaders.TryAddWithoutValidation("Content-Type", "application/json")

            Dim req As New HttpRequestMessage
            req.RequestUri = New Uri(HTTPS_API_dropbox_new_version & "list_folder")
            req.Method = HttpMethod.Post

            Dim Body As New API_List_v2_Request
            Body.path = String.Empty
            Body.recursive = False
            Body.include_deleted = includeDeleted
            Body.include_media_info = IncludeMediaInfo
            Body.include_has_explicit_shared_members = IncludeHasExplicitSharedMembers
            Body.include_mounted_folders = IncludeMountedFolders
            ' limit is a nullable Integer here and is passed through as it stands, without the
            ' CInt conversion the Object parameter gets elsewhere.
            Body.limit = limit

            'Assign request body
            Dim content As String = JsonConvert.SerializeObject(Body)
            req.Content = (New StringContent(content, System.Text.Encoding.UTF8, "application/json"))

            Dim response As HttpResponseMessage = Await client.SendAsync(req, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            Using resp As HttpResponseMessage = response
                Using respContent As HttpContent = resp.Content
                    Dim text As String = Await respContent.ReadAsStringAsync
                    ' The request URI is printed before the reply so debug output shows which
                    ' endpoint answered.
                    Debug.Print(resp.RequestMessage.RequestUri.AbsoluteUri)
                    Debug.Print(text)
                    If resp.IsSuccessStatusCode Then
                        Dim result As JSON.JSON_ListFolderResult = JsonConvert.DeserializeObject(Of JSON.JSON_ListFolderResult)(text)
                        result.JSON = Newtonsoft.Json.Linq.JToken.Parse(text)
                        Return result

                    Else
                        ' Same split as above: the error object is parsed only when the reply
                        ' names error_summary, otherwise the raw text and status code are
                        ' used.
                        If Not text.Contains("error_summary") Then
                            Throw ExceptionCls.CreateException(text, resp.StatusCode)
                        Else
                            Dim ERR = JsonConvert.DeserializeObject(Of JSON_ERRORS)(text)
                            Throw ExceptionCls.CreateException(ERR.error_summary, ERR.ErrorReason.Reason.ToString)
                        End If

                    End If


                End Using
            End Using
        End Using
    End Function


    '''<sumarry>
    '''Returns the object/file that was lastly uploaded or modified into a specific folder. The specified folder to search in, needs to be explicitly set. 
    '''</sumarry>
    '''<param name="ItemPath">
    '''The path to the folder you want to see the changes.
    '''Example: "/My Folder"
    '''Example: id:34984398fjd
    '''Example for root: "/" or ""
    '''</param>
    '''<param name="PathType">Whether ItemPath is a path, an ID or a revision ID.</param>
    '''<param name="recursive">If true, the list folder operation will be applied recursively to all subfolders.</param>
    '''<param name="IncludeMediaInfo">If true, FileMetadata.media_info is set for photo and video.</param>
    '''<param name="IncludeDeleted">If true, the results will include entries for files and folders that used to exist but were deleted.</param>
    '''<param name="IncludeHasExplicitSharedMembers">If true, the results will include a flag for each file indicating whether that file has any explicit members.</param>
    '''<param name="IncludeMounted">If true, the results will include entries under mounted folders.</param>
    '''<param name="limit">The maximum number of results to return per request.</param>
    ''' <returns>
    ''' JSON_LatestUploadedOrModifiedIntoFolder
    ''' </returns>

    Public Async Function ListFolder_GetLatestCursor_LatestModified(ItemPath As String,
                                                                    Optional PathType As Files.ItemPath_is = Files.ItemPath_is.Path,
                                                                    Optional recursive As Boolean = False,
                                                                    Optional IncludeMediaInfo As Boolean = False,
                                                                    Optional IncludeDeleted As Boolean = False,
                                                                    Optional IncludeHasExplicitSharedMembers As Boolean = False,
                                                                    Optional IncludeMounted As Boolean = False,
                                                                    Optional limit As Object = Nothing) As Task(Of JSON.JSON_LatestUploadedOrModifiedIntoFolder) Implements IList.ListFolder_GetLatestCursor_LatestModified
        ' Posts to list_folder/get_latest_cursor. ItemPath is first rewritten according to
        ' PathType, then sent with the other options in the JSON body.
        Using client As New HttpClient
            'Authorization header
            client.DefaultRequestHeaders.Add("Authorization", "Bearer " & Dropbox.AccessToken)
            client.DefaultRequestHeaders.TryAddWithoutValidation("Content-Type", "application/json")
            Dim req As New HttpRequestMessage
            req.RequestUri = New Uri(HTTPS_API_dropbox_new_version & "list_folder/get_latest_cursor")
            req.Method = HttpMethod.Post

            ' Only these three kinds are rewritten. Any other PathType value sends ItemPath as
            ' given.
            Select Case PathType
                Case Files.ItemPath_is.Path
                    ' TrimEnd removes every trailing slash, so "/My Folder/" becomes "/My
                    ' Folder" and "/" becomes "", the form used here for the root.
                    ItemPath = ItemPath.TrimEnd({"/"c})
                Case Files.ItemPath_is.ID
                    ItemPath = (PathType.ToString & "" & ItemPath.TrimStart({"i"c}))
                Case Files.ItemPath_is.RevisionID
                    ItemPath = (PathType.ToString & "" & ItemPath.TrimStart({"r"c}))
            End Select

            Dim Body As New API_List_v2_Request
            Body.path = ItemPath
            Body.recursive = recursive
            Body.include_deleted = IncludeDeleted
            Body.include_has_explicit_shared_members = IncludeHasExplicitSharedMembers
            Body.include_media_info = IncludeMediaInfo
            Body.include_mounted_folders = IncludeMounted
            Body.limit = CInt(limit)

            'Assign request body
            Dim content As String = JsonConvert.SerializeObject(Body)
            req.Content = (New StringContent(content, System.Text.Encoding.UTF8, "application/json"))

            Dim response As HttpResponseMessage = Await client.SendAsync(req, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            ' Response and content are disposed on leaving this block, whether the method
            ' returns or throws.
            Using resp As HttpResponseMessage = response
                Using respContent As HttpContent = resp.Content
                    Dim text As String = Await respContent.ReadAsStringAsync
                    Debug.Print(text)
                    If resp.IsSuccessStatusCode Then
                        ' The typed result and the raw JToken are both filled from the same
                        ' buffered text, so they always describe the same reply.
                        Dim result As JSON.JSON_LatestUploadedOrModifiedIntoFolder = JsonConvert.DeserializeObject(Of JSON.JSON_LatestUploadedOrModifiedIntoFolder)(text)
                        result.JSON = Newtonsoft.Json.Linq.JToken.Parse(text)
                        Return result
                    Else
                        ' Same split as above: the error object is parsed only when the reply
                        ' names error_summary, otherwise the raw text and status code are
                        ' used.
                        If Not text.Contains("error_summary") Then
                            Throw ExceptionCls.CreateException(text, resp.StatusCode)
                        Else
                            Dim ERR = JsonConvert.DeserializeObject(Of JSON_ERRORS)(text)
                            Throw ExceptionCls.CreateException(ERR.error_summary, ERR.ErrorReason.Reason.ToString)
                        End If
                    End If
                End Using
            End Using
        End Using
    End Function


End Class
