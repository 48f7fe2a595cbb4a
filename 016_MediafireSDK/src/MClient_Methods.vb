' These MClient members call the remote web API over HTTP GET to renew a session token, queue an
' upload from a web link, and test whether a folder or file name exists. Each method puts its
' arguments into a dictionary with the session token and response_format=json, then turns that
' dictionary into a query string with FMutilities.AsQueryString and appends it to APIbase plus an
' endpoint path. It sends the request with a new HttpClient and deserializes the body into a JSON_
' type. A 200 response returns that object or its Exists flag; any other status throws the result
' of CreateException. The instance methods read authToken and APIbase, so both must be set first.
Imports System.Net.Http
Imports System.IO
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Runtime.CompilerServices

Partial Public Class MClient
    Implements IClient

    ''' <summary>
    ''' Very basic method to permanently renew session token.
    ''' </summary>
    ''' <param name="session_token"></param>
    ''' <returns></returns>
    Public Async Function session_renew_token(session_token As String) As Task(Of JSON.JSON_RenewToken)


        ' Dictionary.Add throws on a repeated key, so each parameter name may appear only once.
        Dim Params As New Dictionary(Of String, String)
        Params.Add("session_token", session_token)
        Params.Add("response_format", "json")

        Using httpClient As New HttpClient()

            'Requests segment must be first form type.
            Dim request As New HttpRequestMessage()
            ' The query string is appended directly after the endpoint path, so the API receives
            ' every parameter in the URL and the request has no body.
            request.RequestUri = New Uri(Me.APIbase & "/user/session/renew_token.php" & MediafireSDK.FMutilities.AsQueryString(Params))
            request.Method = HttpMethod.Get

            ' ResponseContentRead makes SendAsync finish only after the whole body is buffered, so
            ' the read below comes from memory.
            Using response = Await httpClient.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                ' handle response/result
                Using sc As HttpContent = response.Content

                    Dim result = Await sc.ReadAsStringAsync()

                    ' The body is deserialized before the status check, so an error reply is read
                    ' with the same type and its message is available on the failure path. A body
                    ' that is not JSON throws from Json.NET before any status test.
                    Dim jParsed = JsonConvert.DeserializeObject(Of MediafireSDK.JSON.JSON_RenewToken)(result)
                    If response.StatusCode = Net.HttpStatusCode.OK Then
                        ' The raw JToken is kept alongside the typed fields, so callers can reach
                        ' values that JSON_RenewToken does not map.
                        jParsed.JSON = JToken.Parse(result)
                        Return jParsed
                    Else
                        ' The HTTP status code and the server's error message go to
                        ' CreateException, and the exception it returns is thrown.
                        Throw CreateException(jParsed.response._ErrorMessage, response.StatusCode)
                    End If

                End Using
            End Using

        End Using

    End Function

    ''' <summary>
    ''' Very basic method to permanently renew session token.
    ''' </summary>
    ''' <returns></returns>
    Public Async Function session_renew_token(host As MediafireSDK.MClient) As Task(Of JSON.JSON_RenewToken)

        Dim Params As New Dictionary(Of String, String)
        ' This overload takes the token and base URL from the given client, not from Me, so one
        ' instance can renew another's session.
        Params.Add("session_token", host.authToken)
        Params.Add("response_format", "json")

        Using httpClient As New HttpClient()

            'Requests segment must be first form type.
            Dim request As New HttpRequestMessage()
            ' This uses host.APIbase, so the request goes to whatever base the passed client
            ' holds.
            request.RequestUri = New Uri(host.APIbase & "/user/session/renew_token.php" & MediafireSDK.FMutilities.AsQueryString(Params))
            request.Method = HttpMethod.Get

            Using response = Await httpClient.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False) 'Get-response.
                ' handle response/result
                Using sc As HttpContent = response.Content 'Extract-content.

                    Dim result = Await sc.ReadAsStringAsync() 'Read-stream-async.

                    Dim jParsed = JsonConvert.DeserializeObject(Of MediafireSDK.JSON.JSON_RenewToken)(result)

                    If response.StatusCode = Net.HttpStatusCode.OK Then
                        jParsed.JSON = JToken.Parse(result)
                        Return jParsed
                    Else
                        Throw CreateException(jParsed.response._ErrorMessage, response.StatusCode)
                    End If
                End Using
            End Using

        End Using

    End Function

    ''' <summary>
    ''' Uploads file from Internet using provided link.
    ''' </summary>
    ''' <returns></returns>
    Public Async Function upload_remote_file(
        DownloadURL As String,
        Optional FileName As String = "",
        Optional Destination As String = "") As Task(Of JSON.JSON_UploadRemoteFile) '/folder/child/path/ OR use keyword like my_files

        ' If no name is given, the last path segment of the link is used. For example, a link
        ' ending in "/docs/archive.zip" gives "archive.zip", and a link ending in "/" gives an
        ' empty string.
        If String.IsNullOrEmpty(FileName) Then
            Dim _NameFromURL As String = Path.GetFileName(DownloadURL)
            FileName = _NameFromURL
        End If

        Dim Params As New Dictionary(Of String, String)

        'auth
        Params.Add("session_token", authToken)
        Params.Add("response_format", "json") 'xml

        'v1.0.
        Params.Add("download_url", DownloadURL)
        Params.Add("filename", FileName)
        ' Destination is sent even when empty, so the API receives path with no value and not a
        ' missing parameter.
        Params.Add("path", Destination)

        Using httpClient As New HttpClient()

            'Requests segment must be first form type.
            Dim request As New HttpRequestMessage()
            ' add_web_link is asked to fetch DownloadURL itself, so this call only queues the
            ' transfer; no file bytes pass through this client.
            request.RequestUri = New Uri(Me.APIbase & "/upload/add_web_link.php" & MediafireSDK.FMutilities.AsQueryString(Params))
            request.Method = HttpMethod.Get

            Using response = Await httpClient.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                ' handle response/result
                Using sc As HttpContent = response.Content

                    Dim result = Await sc.ReadAsStringAsync()

                    Dim jParsed = JsonConvert.DeserializeObject(Of MediafireSDK.JSON.JSON_UploadRemoteFile)(result)
                    If response.StatusCode = Net.HttpStatusCode.OK Then
                        jParsed.JSON = JToken.Parse(result)
                        Return jParsed
                    Else
                        Throw CreateException(jParsed.response._ErrorMessage, response.StatusCode)
                    End If
                End Using
            End Using

        End Using

    End Function

    ''' <summary>
    ''' Tool to check if folder exists. Folder checking is better to do using partial local path comparing, but this is developers choise...
    ''' </summary>
    ''' <param name="FolderNameOrPath"></param>
    ''' <param name="Destination"></param>
    ''' <returns></returns>
    Public Async Function check_if_folder_exists(FolderNameOrPath As String, Optional Destination As String = "") As Task(Of Boolean)

        ' A name shorter than three characters throws before any network call. A Nothing argument
        ' fails earlier, with a NullReferenceException from .Length.
        If FolderNameOrPath.Length < 3 Then Throw CreateException("It's impossible to check short or empty name. Check more than 3-letters-length.", CStr(129))

        Dim Params As New Dictionary(Of String, String)

        'auth
        Params.Add("session_token", authToken)
        Params.Add("response_format", "json") 'xml

        'v1.0.
        Params.Add("device", "windows")
        ' The name is sent as folder_name together with query_depth -1 and device "windows".
        ' Existence is decided by the deserialized get_chunk reply, not by the HTTP status.
        Params.Add("folder_name", FolderNameOrPath)
        Params.Add("path", Destination)
        Params.Add("query_depth", "-1")

        Using httpClient As New HttpClient()

            'Requests segment must be first form type.
            Dim request As New HttpRequestMessage()
            request.RequestUri = New Uri(Me.APIbase & "/folder/get_chunk.php" & MediafireSDK.FMutilities.AsQueryString(Params))
            request.Method = HttpMethod.Get

            Using response = Await httpClient.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                ' handle response/result
                Using sc As HttpContent = response.Content

                    Dim result = Await sc.ReadAsStringAsync()

                    Dim jParsed = JsonConvert.DeserializeObject(Of MediafireSDK.JSON.JSON_CheckIfFolderExist)(result)
                    If response.StatusCode = Net.HttpStatusCode.OK Then
                        jParsed.JSON = JToken.Parse(result)
                        ' FolderNameToCheck must be set before Exists is read, because Exists is a
                        ' member of the response object and is read right after this assignment.
                        jParsed.response.FolderNameToCheck = FolderNameOrPath

                        ' Only the Boolean leaves this method. The parsed object and its JToken
                        ' are discarded once the Using blocks end.
                        Return jParsed.response.Exists
                    Else
                        Throw CreateException(jParsed.response._ErrorMessage, response.StatusCode)
                    End If
                End Using
            End Using

        End Using

    End Function

    ''' <summary>
    ''' Tool to check if file exists. Folder checking is better to do using partial local path comparing, but this is developers choise...
    ''' </summary>
    ''' <param name="FileNameOrPath"></param>
    ''' <param name="Destination"></param>
    ''' <returns></returns>
    Public Async Function check_if_file_exists(FileNameOrPath As String, Optional Destination As String = "") As Task(Of Boolean)

        ' This uses the same three-character guard as the folder check, with the same fixed code
        ' passed to CreateException.
        If FileNameOrPath.Length < 3 Then Throw CreateException("It's impossible to check short or empty name. Check more than 3-letters-length.", CStr(129))

        Dim Params As New Dictionary(Of String, String)

        'auth
        Params.Add("session_token", authToken)
        Params.Add("response_format", "json") 'xml

        'v1.0.
        Params.Add("device", "windows")
        ' The file name goes under the folder_name key, and the same get_chunk endpoint and
        ' parameters as the folder check are used.
        Params.Add("folder_name", FileNameOrPath)
        Params.Add("path", Destination)
        Params.Add("query_depth", "-1")

        Using httpClient As New HttpClient()

            'Requests segment must be first form type.
            Dim request As New HttpRequestMessage()
            request.RequestUri = New Uri(Me.APIbase & "/folder/get_chunk.php" & MediafireSDK.FMutilities.AsQueryString(Params))
            request.Method = HttpMethod.Get

            Using response = Await httpClient.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                ' handle response/result
                Using sc As HttpContent = response.Content

                    Dim result = Await sc.ReadAsStringAsync()

                    ' JSON_CheckIfFileExist replaces the folder type, so the existence test is
                    ' done by that type's Exists member.
                    Dim jParsed = JsonConvert.DeserializeObject(Of MediafireSDK.JSON.JSON_CheckIfFileExist)(result)
                    If response.StatusCode = Net.HttpStatusCode.OK Then
                        jParsed.JSON = JToken.Parse(result)
                        'This file checked.
                        jParsed.response.FileNameToCheck = FileNameOrPath
                        Return jParsed.response.Exists
                    Else
                        ' A non-200 reply becomes an exception here instead of returning False, so
                        ' callers cannot tell "missing" from "request failed" by the return value
                        ' alone.
                        Throw CreateException(jParsed.response._ErrorMessage, response.StatusCode)
                    End If
                End Using
            End Using

        End Using

    End Function

End Class
