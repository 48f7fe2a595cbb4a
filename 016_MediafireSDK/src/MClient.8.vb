' Wraps remote file operations in async methods that all follow one pattern. Each builds a query
' dictionary holding the shared authToken session token and a JSON response format, appends it as
' a query string to APIbase plus an endpoint path, and POSTs it with no body. It then reads the
' whole reply and deserializes it into JSON_NoResponse. A 200 reply returns that object with the
' raw parsed JSON attached; any other status throws. The list overloads add no logic of their own:
' they join their keys with commas and call the single-key method.
Imports System.Net
Imports System.Net.Http
Imports Newtonsoft.Json
Imports MediafireSDK.JSON
Partial Public Class MClient
    Implements IClient

    ''' <summary>
    ''' The tag names are pipe-joined into one tag_name value, so {"a","b"} is sent as "a|b". The
    ''' uri is passed through unchanged.
    ''' </summary>
    Public Async Function AddTag(uri As String, tagName As List(Of String)) As Task(Of JSON_NoResponse) Implements IClient.AddTag
        Dim query As New Dictionary(Of String, String)()
        query.Add("session_token", authToken)
        query.Add("response_format", "json")
        query.Add("tag_name", String.Join("|", tagName))
        query.Add("uri", uri)
        ' A new HttpClient is created for each call and disposed by the Using block once the reply
        ' has been read.
        Dim http As New HttpClient
        Using http
            Dim msg As New HttpRequestMessage
            ' Every parameter travels in the URL query string, and the request message is given no
            ' content.
            msg.RequestUri = New Uri(APIbase & "/api/file/add_tag.php" & FMutilities.AsQueryString(query))
            msg.Method = HttpMethod.Post
            ' ResponseContentRead makes SendAsync finish only after the whole body is buffered.
            ' ConfigureAwait(False) lets the rest of the method run off the caller's
            ' synchronization context.
            Using response = Await http.SendAsync(msg, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As HttpContent = response.Content
                    Dim result As String = Await content.ReadAsStringAsync()
                    ' Ignoring missing members means reply fields that JSON_NoResponse does not
                    ' declare are skipped instead of causing an exception.
                    Dim settings = New JsonSerializerSettings With {.MissingMemberHandling = MissingMemberHandling.Ignore}
                    ' The body is deserialized before the status check, so an error reply can
                    ' supply its own message to the exception below.
                    Dim responseT As JSON_NoResponse = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON_NoResponse)(result, settings)
                    If response.StatusCode = HttpStatusCode.OK Then
                        ' Keeps the full parsed reply so callers can read fields that
                        ' JSON_NoResponse does not map.
                        responseT.JSON = Newtonsoft.Json.Linq.JToken.Parse(result)
                        Return responseT
                        'Success
                    Else
                        ' The status code is passed as its numeric text, so a 404 reply yields
                        ' "404" alongside the server's error message.
                        Throw ExceptionCls.CreateException(responseT.response._ErrorMessage, CStr(CInt(response.StatusCode)))
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' All quick keys go in a single request as one comma-joined string, so {"x","y"} becomes "x,y".
    ''' </summary>
    Public Async Function TrashFiles(uri As List(Of String)) As Task(Of JSON_NoResponse) Implements IClient.TrashFiles
        ' An empty list joins to an empty string, which is then sent as the quick_key value.
        Return Await TrashFile(String.Join(",", uri))
    End Function
    ''' <summary>
    ''' The uri argument is a file's quick key, or several comma-joined, as TrashFiles passes.
    ''' </summary>
    Public Async Function TrashFile(uri As String) As Task(Of JSON_NoResponse) Implements IClient.TrashFile
        Dim query As New Dictionary(Of String, String)()
        query.Add("session_token", authToken)
        query.Add("response_format", "json")
        ' The quick_key value is the caller's string exactly as given, whether it holds one key or
        ' a comma-joined list.
        query.Add("quick_key", uri)
        Dim http As New HttpClient
        Using http
            Dim msg As New HttpRequestMessage
            ' This is the only line where TrashFile differs from DeleteFile: it posts to
            ' file/delete.php rather than file/purge.php.
            msg.RequestUri = New Uri(APIbase & "file/delete.php" & FMutilities.AsQueryString(query))
            msg.Method = HttpMethod.Post
            Using response = Await http.SendAsync(msg, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As HttpContent = response.Content
                    Dim result As String = Await content.ReadAsStringAsync()
                    Dim settings = New JsonSerializerSettings With {.MissingMemberHandling = MissingMemberHandling.Ignore}
                    Dim responseT As JSON_NoResponse = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON_NoResponse)(result, settings)
                    If response.StatusCode = HttpStatusCode.OK Then
                        responseT.JSON = Newtonsoft.Json.Linq.JToken.Parse(result)
                        Return responseT
                        'Success
                    Else
                        Throw ExceptionCls.CreateException(responseT.response._ErrorMessage, CStr(CInt(response.StatusCode)))
                    End If
                End Using
            End Using
        End Using
    End Function
    ''' <summary>
    ''' All quick keys go in a single request as one comma-joined string, so {"x","y"} becomes "x,y".
    ''' </summary>
    Public Async Function DeleteFiles(uri As List(Of String)) As Task(Of JSON_NoResponse) Implements IClient.DeleteFiles
        Return Await DeleteFile(String.Join(",", uri))
    End Function
    ''' <summary>
    ''' Works like TrashFile, with the same query shape and error handling, but sends the quick keys
    ''' to file/purge.php.
    ''' </summary>
    Public Async Function DeleteFile(uri As String) As Task(Of JSON_NoResponse) Implements IClient.DeleteFile
        Dim query As New Dictionary(Of String, String)()
        query.Add("session_token", authToken)
        query.Add("response_format", "json")
        query.Add("quick_key", uri)
        Dim http As New HttpClient
        Using http
            Dim msg As New HttpRequestMessage
            msg.RequestUri = New Uri(APIbase & "file/purge.php" & FMutilities.AsQueryString(query))
            msg.Method = HttpMethod.Post
            Using response = Await http.SendAsync(msg, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As HttpContent = response.Content
                    Dim result As String = Await content.ReadAsStringAsync()
                    Dim settings = New JsonSerializerSettings With {.MissingMemberHandling = MissingMemberHandling.Ignore}
                    Dim responseT As JSON_NoResponse = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON_NoResponse)(result, settings)
                    If response.StatusCode = HttpStatusCode.OK Then
                        responseT.JSON = Newtonsoft.Json.Linq.JToken.Parse(result)
                        Return responseT
                        'Success
                    Else
                        Throw ExceptionCls.CreateException(responseT.response._ErrorMessage, CStr(CInt(response.StatusCode)))
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' This method has no Implements clause, so it is not part of IClient. It pipe-joins the keys
    ''' into one value, as AddTag does with tag names.
    ''' </summary>
    Public Async Function PostFileList(keys As List(Of String)) As Task(Of JSON_NoResponse)
        Dim query As New Dictionary(Of String, String)()
        query.Add("session_token", authToken)
        query.Add("response_format", "json")
        query.Add("", String.Join("|", keys))
        query.Add("", "")
        Dim http As New HttpClient
        Using http
            Dim msg As New HttpRequestMessage
            msg.RequestUri = New Uri(APIbase & "" & FMutilities.AsQueryString(query))
            msg.Method = HttpMethod.Post
            Using response = Await http.SendAsync(msg, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As HttpContent = response.Content
                    Dim result As String = Await content.ReadAsStringAsync()
                    Dim settings = New JsonSerializerSettings With {.MissingMemberHandling = MissingMemberHandling.Ignore}
                    Dim responseT As JSON_NoResponse = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON_NoResponse)(result, settings)
                    ' Like the other methods, a 200 reply returns the deserialized object with its
                    ' raw JSON attached, and any other status throws.
                    If response.StatusCode = HttpStatusCode.OK Then
                        responseT.JSON = Newtonsoft.Json.Linq.JToken.Parse(result)
                        Return responseT
                        'Success
                    Else
                        Throw ExceptionCls.CreateException(responseT.response._ErrorMessage, CStr(CInt(response.StatusCode)))
                    End If
                End Using
            End Using
        End Using
    End Function

End Class
