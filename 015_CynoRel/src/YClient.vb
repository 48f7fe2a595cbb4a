' Wraps cloud-disk REST resource calls: listing one folder, listing all files, moving, copying and
' deleting. Each method builds a dictionary of query parameters, opens a fresh HttpClient with an
' OAuth Authorization header built from authToken, sends one request and deserializes the response
' body into a JSONyandex result type. On the status the method expects, it also attaches the raw
' body as a JToken, and move, copy and delete set Success. On any other status it throws the
' exception built by ExceptionCls from the body's description and the numeric status. The methods
' share only authToken and APIbase, so callers may invoke them in any order.
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.IO

Partial Public Class YClient
    Implements IClient

    ''' <summary>
    ''' Lists a resource's contents and returns only on 200 OK. Sort and fields are added only when
    ''' they have a value, while limit, offset and the preview settings are always sent.
    ''' </summary>
    Public Async Function FilesandFolders(path As String, limit As Integer, offset As Integer, preview_crop As Boolean, preview_size As String, Optional sort As JSONyandex.ListSort? = Nothing, Optional fields As JSONyandex.Fields? = Nothing) As Task(Of JSONyandex.JSONFilesandFolders) Implements IClient.FilesandFolders
        Dim output As String = Nothing
        Dim queryString As New Dictionary(Of String, String)
        queryString.Add("path", Me.ToStr(path))
        If fields.HasValue Then queryString.Add("fields", fields.ToString)
        queryString.Add("limit", CStr(limit))
        queryString.Add("offset", CStr(offset))
        ' CStr on a Boolean yields "True" or "False", so the API receives the capitalised word
        ' rather than 1 or 0.
        queryString.Add("preview_crop", CStr(preview_crop))
        queryString.Add("preview_size", preview_size)
        If sort.HasValue Then queryString.Add("sort", sort.ToString)
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Add("Authorization", "OAuth " + authToken)
            Using request As New HttpRequestMessage()
                ' Unlike the other methods, this endpoint is built from APIbase rather than a full
                ' literal address.
                request.RequestUri = New Uri(APIbase + "/resources" + YdXutilities.AsQueryString(queryString))
                request.Method = HttpMethod.Get
                ' ResponseContentRead makes SendAsync finish only after the whole body is
                ' buffered, so the string read below cannot be cut short by the client being
                ' disposed.
                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Using content As HttpContent = response.Content
                        output = Await content.ReadAsStringAsync
                        ' The body is deserialized before the status check so that error replies
                        ' can still supply the description passed to the exception.
                        Dim JSON As JSONyandex.JSONFilesandFolders = JsonConvert.DeserializeObject(Of JSONyandex.JSONFilesandFolders)(output)
                        If response.StatusCode = HttpStatusCode.OK Then
                            ' The parsed JToken lets callers reach response fields that the typed
                            ' class does not map.
                            JSON.JSON = JToken.Parse(output)
                            Return JSON
                        Else
                            ' CStr on the HttpStatusCode enum gives its number, so a 404 reply is
                            ' reported with the code "404" rather than "NotFound".
                            Throw ExceptionCls.CreateException(JSON.description, CStr(response.StatusCode))
                        End If

                    End Using
                End Using
            End Using
        End Using

    End Function

    ''' <summary>
    ''' Lists files across the disk, with every parameter always sent. The offset parameter is a
    ''' string here, not an integer. Any 2xx status counts as success.
    ''' </summary>
    Public Async Function AllFiles(limit As Integer, offset As String, sort As JSONyandex.ListSort, media_type As List(Of String), preview_crop As Boolean, preview_size As String, fields As JSONyandex.Fields) As Task(Of JSONyandex.JSONAllFiles) Implements IClient.AllFiles
        Dim output As String = Nothing
        Dim queryString As New Dictionary(Of String, String)
        queryString.Add("limit", CStr(limit))
        queryString.Add("offset", offset)
        queryString.Add("sort", sort.ToString)
        ' The media types are joined with commas, so a list holding "image" and "video" becomes
        ' "image,video", and an empty list sends an empty value.
        queryString.Add("media_type", String.Join(",", media_type))
        queryString.Add("preview_crop", CStr(preview_crop))
        queryString.Add("preview_size", preview_size)
        queryString.Add("fields", fields.ToString)
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Add("Authorization", "OAuth " + authToken)
            Using request As New HttpRequestMessage()
                request.RequestUri = New Uri("https://cloud-api.yandex.net/v1/disk/resources/files" + YdXutilities.AsQueryString(queryString))

                request.Method = HttpMethod.Get
                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Using content As HttpContent = response.Content
                        output = Await content.ReadAsStringAsync
                        Dim JSON As JSONyandex.JSONAllFiles = JsonConvert.DeserializeObject(Of JSONyandex.JSONAllFiles)(output)
                        If response.IsSuccessStatusCode Then
                            response.EnsureSuccessStatusCode()
                            JSON.JSON = JToken.Parse(output)
                            Return JSON
                        Else
                            Throw ExceptionCls.CreateException(JSON.description, CStr(response.StatusCode))
                        End If

                    End Using
                End Using
            End Using
        End Using

    End Function

    ''' <summary>
    ''' Moves source to destination/name with a POST and treats only 201 Created as success, so any
    ''' other status, including other 2xx codes, throws. Only source passes through Me.ToStr;
    ''' destination and name are used as given.
    ''' </summary>
    Public Async Function mvResource(source As String, destination As String, name As String, overwrite As Boolean, fields As JSONyandex.Fields) As Task(Of JSONyandex.JSONLink) Implements IClient.mvResource
        Dim output As String = Nothing
        Dim queryString As New Dictionary(Of String, String)
        queryString.Add("from", Me.ToStr(source))
        ' Trailing slashes are trimmed before one slash is added. For example, destination
        ' "disk:/docs/" with name "a.txt" gives "disk:/docs/a.txt", and an empty destination gives
        ' "/a.txt".
        queryString.Add("path", destination.ToString.TrimEnd("/"c) + "/" + name)
        queryString.Add("overwrite", CStr(overwrite))
        queryString.Add("fields", fields.ToString)
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Add("Authorization", "OAuth " + authToken)
            Using request As New HttpRequestMessage()
                request.RequestUri = New Uri("https://cloud-api.yandex.net/v1/disk/resources/move" + YdXutilities.AsQueryString(queryString))
                request.Method = HttpMethod.Post
                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Using content As HttpContent = response.Content
                        output = Await content.ReadAsStringAsync
                        Dim JSON As JSONyandex.JSONLink = JsonConvert.DeserializeObject(Of JSONyandex.JSONLink)(output)
                        If response.StatusCode = HttpStatusCode.Created Then
                            JSON.JSON = JToken.Parse(output)
                            JSON.Success = True
                            Return JSON
                        Else
                            Throw ExceptionCls.CreateException(JSON.description, CStr(response.StatusCode))
                        End If

                    End Using
                End Using
            End Using
        End Using

    End Function

    ''' <summary>
    ''' Copies a resource into the same directory under copyName, always overwriting an existing
    ''' target, and succeeds only on 201 Created.
    ''' </summary>
    Public Async Function cpResource(oldName As String, copyName As String) As Task(Of JSONyandex.JSONLink) Implements IClient.cpResource
        Dim output As String = Nothing
        Dim queryString As New Dictionary(Of String, String)
        queryString.Add("from", Me.ToStr(oldName))
        ' The target directory comes from oldName with the literal prefix "app:\" replaced by "/".
        ' For example, a directory string "app:\photos" with copyName "b.jpg" gives the target
        ' "/photos/b.jpg".
        queryString.Add("path", System.IO.Path.GetDirectoryName(oldName).Replace("app:\", "/") + "/" + copyName)
        queryString.Add("overwrite", CStr(True))
        ' Fields is sent as this fixed string rather than a JSONyandex.Fields value.
        queryString.Add("fields", "encoding_options=utf-8")


        Using client As New HttpClient()
            client.DefaultRequestHeaders.Add("Authorization", "OAuth " + authToken)
            Using request As New HttpRequestMessage()
                request.RequestUri = New Uri("https://cloud-api.yandex.net/v1/disk/resources/copy" + YdXutilities.AsQueryString(queryString))
                request.Method = HttpMethod.Post
                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Using content As HttpContent = response.Content
                        output = Await content.ReadAsStringAsync
                        Dim JSON As JSONyandex.JSONLink = JsonConvert.DeserializeObject(Of JSONyandex.JSONLink)(output)
                        If response.StatusCode = HttpStatusCode.Created Then
                            JSON.JSON = JToken.Parse(output)
                            JSON.Success = True
                            Return JSON
                        Else
                            Throw ExceptionCls.CreateException(JSON.description, CStr(response.StatusCode))
                        End If

                    End Using
                End Using
            End Using
        End Using

    End Function

    ''' <summary>
    ''' Sends a DELETE with permanently fixed to "False", and treats only 204 No Content as success.
    ''' </summary>
    Public Async Function deleteFile(_name As String, fields As JSONyandex.Fields) As Task(Of JSONyandex.JSONLink) Implements IClient.deleteFile
        Dim output As String = Nothing
        Dim queryString As New Dictionary(Of String, String)
        queryString.Add("path", Me.ToStr(_name))
        queryString.Add("permanently", "False")
        queryString.Add("fields", fields.ToString)
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Add("Authorization", "OAuth " + authToken)
            Using request As New HttpRequestMessage()
                request.RequestUri = New Uri("https://cloud-api.yandex.net/v1/disk/resources" + YdXutilities.AsQueryString(queryString))
                request.Method = HttpMethod.Delete
                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Using content As HttpContent = response.Content
                        ' The status is checked before reading the body because a 204 reply has no
                        ' body to deserialize. The returned JSONLink carries only Success and has
                        ' no JSON token.
                        If response.StatusCode = HttpStatusCode.NoContent Then
                            Dim result As New JSONyandex.JSONLink
                            result.Success = True
                            Return result
                        End If
                        ' Any status other than 204, including other 2xx codes, reaches this
                        ' point, and its body is read only to supply the description for the
                        ' thrown exception.
                        output = Await content.ReadAsStringAsync
                        Dim JSON As JSONyandex.JSONLink = JsonConvert.DeserializeObject(Of JSONyandex.JSONLink)(output)
                        Throw ExceptionCls.CreateException(JSON.description, CStr(response.StatusCode))

                    End Using
                End Using
            End Using
        End Using
    End Function
End Class
