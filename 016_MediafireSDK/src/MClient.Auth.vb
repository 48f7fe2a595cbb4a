' Wraps four account operations as async calls that share one request pattern: restoring a folder
' from the recycle bin, moving folders, trashing folders, and listing trashed files one page at a
' time. Each call builds a parameter dictionary headed by the session token from
' CurrentClientState. It appends that dictionary as a query string to CurrentClientState.APIbase
' plus an endpoint constant, then POSTs the request with a fresh HttpClient. The whole body is
' read as a string and deserialized into the method's result type. On HTTP 200 the raw parsed JSON
' is attached and the object returned, and on any other status the body's error message and the
' status code are thrown through ExceptionCls.
Imports System.Net
Imports System.Net.Http
Imports MediafireSDK.C_FMTypes
Imports MediafireSDK.JSON
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class MClient
    Implements IClient

#Region "Folder Restore"

    ''' <summary>
    ''' http://www.mediafire.com/developers/core_api/1.5/recycle_bin/
    ''' </summary>
    ''' <param name="ct"></param>
    ''' <param name="folder_key">Description: The recycle bin key</param>
    ''' <param name="destination_path">Description: Destination path</param>
    Public Async Function Folder_RestoreFromTrash(ByVal ct As System.Threading.CancellationToken, folder_key As String, destination_path As String) As Task(Of JSON_NoResponse)

        ' Every parameter travels in the URL rather than in a request body, so all values go
        ' through AsQueryString. The token is read from shared client state at call time, and the
        ' format entry asks for a JSON body, which the deserialization below relies on.
        Dim _POSTparams As New Dictionary(Of String, String) From {
            {Param_Session_Token, CurrentClientState.authToken},
            {url_common_response_format, url_json},
            {Param_FolderKey, folder_key},
            {Param_DestinationPath, destination_path}
        }

        ' The address is plain string concatenation, so APIbase must form an absolute URL with the
        ' endpoint constant or the Uri constructor throws. The request is a POST that carries no
        ' content.
        Dim post = New HttpRequestMessage With {
            .RequestUri = New Uri(CurrentClientState.APIbase & url_folder_restore & _POSTparams.AsQueryString),
            .Method = HttpMethod.Post
        }

        ' A new HttpClient is created and disposed for each call, so nothing from this client
        ' outlives the request.
        Using httpClient = New HttpClient()

            ' ResponseContentRead makes SendAsync finish only after the whole body is buffered, so
            ' the string read below works on memory. ConfigureAwait(False) lets the continuation
            ' run off the caller's context.
            Using _response As HttpResponseMessage = Await httpClient.SendAsync(post, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                Using _content = _response.Content

                    Dim output = Await _content.ReadAsStringAsync()

                    ' If the body string is Nothing, neither branch runs and the function falls
                    ' through, so the task completes with Nothing instead of a result or an
                    ' exception.
                    If output IsNot Nothing Then

                        Dim responseJson As String = output

                        ' Deserialization runs before the status check so that error bodies also
                        ' yield an object whose response._ErrorMessage can feed the exception.
                        ' Ignore lets unmapped JSON fields pass, while a body that is not JSON
                        ' throws from here.
                        Dim JSON_Response = JsonConvert.DeserializeObject(Of JSON_NoResponse)(responseJson,
                                        New Newtonsoft.Json.JsonSerializerSettings With {.MissingMemberHandling = MissingMemberHandling.Ignore})

                        If _response.StatusCode = Net.HttpStatusCode.OK Then 'Us only upon success

                            ' The same string is parsed again into a JToken and kept on the
                            ' result, so callers can reach fields the typed class does not map.
                            JSON_Response.JSON = JToken.Parse(responseJson)

                            Return JSON_Response
                        End If

                        ' Reached for every non-200 status with a body; for example, a 403 reply
                        ' throws with HttpStatusCode 403 and the message parsed from that reply.
                        Throw ExceptionCls.CreateException(JSON_Response.response._ErrorMessage, _response.StatusCode)

                    End If

                End Using
            End Using
        End Using
    End Function

#End Region

#Region "Folder Move"

    ''' <summary>
    ''' http://www.mediafire.com/developers/core_api/1.5/folder/#move - Success Callback: { "response": { "message": "Successful", "result": "Success } }
    ''' </summary>
    ''' <param name="ct"></param>
    ''' <param name="KeyOfFolderToMove">Description: Comma separated list of folder keys to move</param>
    ''' <param name="DestinationFolderKey">Description: Destination folder key (optional if destination_path is specified)</param>
    Public Async Function Folder_Move(ByVal ct As System.Threading.CancellationToken, KeyOfFolderToMove As String, DestinationFolderKey As String) As Task(Of JSON.JSON_MoveFolder)

        ' KeyOfFolderToMove is passed unchanged, so several folders must arrive already joined by
        ' commas. Only a destination key is sent, never a destination path.
        Dim _POSTparams As New Dictionary(Of String, String) From {
            {Param_Session_Token, CurrentClientState.authToken},
            {url_common_response_format, url_json},
            {Param_keys, KeyOfFolderToMove},
            {Param_DestinationFolderKey, DestinationFolderKey}
        }

        Dim post = New HttpRequestMessage With {
            .RequestUri = New Uri(CurrentClientState.APIbase & url_folder_move & _POSTparams.AsQueryString),
            .Method = HttpMethod.Post
        }

        Using httpClient = New HttpClient()

            Using _response As HttpResponseMessage = Await httpClient.SendAsync(post, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                Using _content = _response.Content

                    Dim output = Await _content.ReadAsStringAsync()

                    If output IsNot Nothing Then

                        Dim responseJson As String = output

                        ' Same pipeline as the restore call, but typed as JSON_MoveFolder.
                        Dim JSON_Response = JsonConvert.DeserializeObject(Of JSON_MoveFolder)(responseJson,
                                        New Newtonsoft.Json.JsonSerializerSettings With {.MissingMemberHandling = MissingMemberHandling.Ignore})

                        If _response.StatusCode = Net.HttpStatusCode.OK Then 'Us only upon success

                            JSON_Response.JSON = JToken.Parse(responseJson)

                            Return JSON_Response
                        End If

                        Throw ExceptionCls.CreateException(JSON_Response.response._ErrorMessage, _response.StatusCode)

                    End If

                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' http://www.mediafire.com/developers/core_api/1.5/folder/#trash - Success Callback: { "response": { "message": "1 Folders purge", "result": "Success", "purged_folderkeys": [ "pv5ty332c0s4h" ] } }
    ''' </summary>
    ''' <param name="ct"></param>
    ''' <param name="KeyOfFolderToMove">Description: Comma separated list of folder keys to be placed in Trash</param>
    ''' <param name="action_on_duplicate"></param>
    Public Async Function Folder_Trash(ByVal ct As System.Threading.CancellationToken, KeyOfFolderToMove As String, action_on_duplicate As ActionOnDuplicateTypes) As Task(Of JSON.JSON_MoveFolder)

        ' The enum goes out under its member name via ToString, so renaming an
        ' ActionOnDuplicateTypes member changes the value the service receives.
        Dim _POSTparams As New Dictionary(Of String, String) From {
            {Param_Session_Token, CurrentClientState.authToken},
            {url_common_response_format, url_json},
            {Param_keys, KeyOfFolderToMove},
            {Param_ActionOnDuplicate, action_on_duplicate.ToString()}
        }

        Dim post = New HttpRequestMessage With {
            .RequestUri = New Uri(CurrentClientState.APIbase & url_folder_trash & _POSTparams.AsQueryString),
            .Method = HttpMethod.Post
        }

        Using httpClient = New HttpClient()

            Using _response As HttpResponseMessage = Await httpClient.SendAsync(post, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                Using _content = _response.Content

                    Dim output = Await _content.ReadAsStringAsync()

                    If output IsNot Nothing Then

                        Dim responseJson As String = output

                        ' JSON_MoveFolder is reused as the result type, so trash-specific reply
                        ' fields survive only in the JToken attached on success.
                        Dim JSON_Response = JsonConvert.DeserializeObject(Of JSON_MoveFolder)(responseJson,
                                    New Newtonsoft.Json.JsonSerializerSettings With {.MissingMemberHandling = MissingMemberHandling.Ignore})

                        If _response.StatusCode = Net.HttpStatusCode.OK Then 'Us only upon success

                            JSON_Response.JSON = JToken.Parse(responseJson)
                            Return JSON_Response
                        End If

                        Throw ExceptionCls.CreateException(JSON_Response.response._ErrorMessage, _response.StatusCode)

                    End If

                End Using
            End Using
        End Using
    End Function

#End Region

#Region "Trash"

    ''' <summary>
    ''' Gets a list of files in the Trash. If more_chunks is "yes", more than 100 items are presen in the Trash, and the request should
    ''' be made again to list additional elements. Use the chunk_number paramter for paging.
    ''' </summary>
    ''' <param name="ct"></param>
    ''' <param name="chunk_number"></param>
    ''' <returns></returns>
    Public Async Function Trash_ListFilesAsync(ByVal ct As Threading.CancellationToken, chunk_number As Integer) As Task(Of JSON_ListRecycleBin) Implements IClient.Trash_ListFilesAsync

        ' Restricts the listing to files and sends the page number. chunk_number is an Integer
        ' placed in a string dictionary through implicit conversion, so 2 is sent as "2". The
        ' details entry sends ParamYes when ParamWant_details is False and ParamNo when it is
        ' True.
        Dim _GETparams As New Dictionary(Of String, String) From {'add public params
            {Param_Session_Token, CurrentClientState.authToken},
            {url_common_response_format, url_json},
            {Param_FilterTypes, FilterTypes.files.ToString()},
            {ParamChunk_number, chunk_number},
            {ParamDetails_OrCount, If(Not ParamWant_details, ParamYes, ParamNo)}
        }


        ' The parameters are sent as a POST to the user file-listing endpoint, the same way as in
        ' the other calls.
        Dim post = New HttpRequestMessage With {
            .RequestUri = New Uri(CurrentClientState.APIbase & url_user_get_files & _GETparams.AsQueryString),
            .Method = HttpMethod.Post
        }
        Using client As New Net.Http.HttpClient

            Using response = Await client.SendAsync(post, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                Using content = response.Content

                    Dim output = Await content.ReadAsStringAsync()

                    If output IsNot Nothing Then

                        Dim responseJson As String = output

                        ' Parsed for error and success alike. Fetching pages beyond this one is
                        ' left to the caller, who repeats the call with a higher chunk_number.
                        Dim JSON_AddAllowances = JsonConvert.DeserializeObject(Of JSON_ListRecycleBin)(responseJson,
                                New Newtonsoft.Json.JsonSerializerSettings With {.MissingMemberHandling = MissingMemberHandling.Ignore})

                        If response.StatusCode = Net.HttpStatusCode.OK Then
                            'Us only upon success
                            JSON_AddAllowances.JSON = JToken.Parse(responseJson)

                            Return JSON_AddAllowances
                        End If

                        ' Any non-200 reply becomes an exception that carries the service's error
                        ' text and status code.
                        Throw ExceptionCls.CreateException(JSON_AddAllowances.response._ErrorMessage, response.StatusCode)

                    End If

                End Using
            End Using
        End Using

    End Function

#End Region

End Class
