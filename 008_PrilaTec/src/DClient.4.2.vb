' Implements part of IClient for a remote file service. The bulk-delete members only await the
' class's matching deleteMultiple functions. The rename and classification members each send one
' PUT with a JSON body to APIbase plus a path holding the numeric id, with the class's authToken
' in a request header. Each reads the whole reply and deserializes it into a metadata object. A
' 200 reply returns that object with its raw JSON attached; any other status throws an exception
' built from the reply's error message and the numeric status code.
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports PrilaTec.JSON

Partial Public Class DClient
    Implements IClient

    ''' <summary>
    ''' The three bulk-delete members add no logic of their own: the result, or any exception, from
    ''' the delegated call passes straight through to the caller.
    ''' </summary>
    Public Async Function deleteMultipleFilesAsync(ByVal ids As List(Of UInt64)) As Task(Of JSON.JSON_DeleteFile) Implements IClient.deleteMultipleFilesAsync
        Return Await deleteMultipleFiles(ids)
    End Function

    Public Async Function deleteMultipleFoldersAsync(ByVal ids As List(Of UInt64)) As Task(Of JSON.JSON_DeleteFile) Implements IClient.deleteMultipleFoldersAsync
        Return Await deleteMultipleFolders(ids)
    End Function

    Public Async Function deleteMultipleAsync(ByVal nodes As List(Of JSON.Node)) As Task(Of JSON.JSON_DeleteFile) Implements IClient.deleteMultipleAsync
        Return Await deleteMultiple(nodes)
    End Function


    Public Async Function renameFolderAsync(ByVal FolderID As UInt64, ByVal Foldername As String) As Task(Of JSON.JSON_FolderMetadata) Implements IClient.renameFolderAsync
        ' This assignment changes a process-wide setting. It replaces any other enabled protocols
        ' with TLS 1.2 alone, for every later connection the process makes, not only this client.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue(""))
            client.DefaultRequestHeaders.Add("", authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("")
            ' The client is disposed at the end of each call and the connection is closed, so
            ' every request opens a new connection.
            client.DefaultRequestHeaders.ConnectionClose = True
            ' An infinite timeout means a server that never answers leaves the awaiting caller
            ' waiting indefinitely.
            client.Timeout = Threading.Timeout.InfiniteTimeSpan
            Dim request As New HttpRequestMessage()
            request.Method = HttpMethod.Put
            ' The id is formatted into the relative path and appended to APIbase. A UInt64 is
            ' written in decimal digits.
            request.RequestUri = New Uri(APIbase & String.Format("", FolderID))
            Dim options As New RenameFolderOptions()
            options.name = Foldername
            Dim body As Object = options
            Dim content As New StringContent(JsonConvert.SerializeObject(body), Encoding.UTF8, "")
            request.Content = content
            ' ResponseContentRead makes SendAsync finish only after the whole body is buffered.
            ' ConfigureAwait(False) lets the rest of the method run off the caller's
            ' synchronization context.
            Dim response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using responseContent As HttpContent = response.Content
                Dim responseText As String = Await responseContent.ReadAsStringAsync()
                ' The reply is deserialized before the status check so that the error branch can
                ' read _ErrorMessage. If the body is not valid JSON, Json.NET throws here, before
                ' any status is checked.
                Dim result As JSON.JSON_FolderMetadata = JsonConvert.DeserializeObject(Of JSON.JSON_FolderMetadata)(responseText)
                If response.StatusCode = HttpStatusCode.OK Then
                    ' The parsed token keeps the full reply, so callers can read fields that the
                    ' typed object does not map.
                    result.JSON = JToken.Parse(responseText)
                    Return result
                Else
                    ' Only 200 counts as success, so other 2xx codes also throw. The status is
                    ' passed as its integer text; for example, NotFound becomes "404".
                    Throw ExceptionCls.CreateException(result._ErrorMessage, CStr(CInt(response.StatusCode)))
                End If
            End Using
        End Using
    End Function

    Public Async Function changeFileClassificationAsync(ByVal FolderID As UInt64, ByVal Classification As JSON.FileClassification) As Task(Of JSON.JSON_FolderMetadata) Implements IClient.changeFileClassificationAsync
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue(""))
            client.DefaultRequestHeaders.Add("", authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("")
            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = Threading.Timeout.InfiniteTimeSpan
            Dim request As New HttpRequestMessage()
            request.Method = HttpMethod.Put
            request.RequestUri = New Uri(APIbase & String.Format("", FolderID))
            Dim options As New ChangeFileClassificationOptions()
            ' The enum is sent as its underlying number in text form, not as its member name. A
            ' member whose value is 2 is sent as "2".
            options.classification = CStr(CInt(Classification))
            Dim body As Object = options
            Dim content As New StringContent(JsonConvert.SerializeObject(body), Encoding.UTF8, "")
            request.Content = content
            Dim response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using responseContent As HttpContent = response.Content
                Dim responseText As String = Await responseContent.ReadAsStringAsync()
                Dim result As JSON.JSON_FolderMetadata = JsonConvert.DeserializeObject(Of JSON.JSON_FolderMetadata)(responseText)
                If response.StatusCode = HttpStatusCode.OK Then
                    result.JSON = JToken.Parse(responseText)
                    Return result
                Else
                    Throw ExceptionCls.CreateException(result._ErrorMessage, CStr(CInt(response.StatusCode)))
                End If
            End Using
        End Using
    End Function

    Public Async Function renameFileAsync(ByVal FileID As UInt64, ByVal Filename As String) As Task(Of JSON.JSON_FileMetadata) Implements IClient.renameFileAsync
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue(""))
            client.DefaultRequestHeaders.Add("", authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("")
            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = Threading.Timeout.InfiniteTimeSpan
            Dim request As New HttpRequestMessage()
            request.Method = HttpMethod.Put
            request.RequestUri = New Uri(APIbase & String.Format("", FileID))
            ' The folder-rename body type is reused here because it carries only the name field.
            ' This method differs from renameFolderAsync only in the path it formats and in
            ' deserializing into JSON_FileMetadata.
            Dim options As New RenameFolderOptions()
            options.name = Filename
            Dim body As Object = options
            Dim content As New StringContent(JsonConvert.SerializeObject(body), Encoding.UTF8, "")
            request.Content = content
            Dim response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using responseContent As HttpContent = response.Content
                Dim responseText As String = Await responseContent.ReadAsStringAsync()
                Dim result As JSON.JSON_FileMetadata = JsonConvert.DeserializeObject(Of JSON.JSON_FileMetadata)(responseText)
                If response.StatusCode = HttpStatusCode.OK Then
                    result.JSON = JToken.Parse(responseText)
                    Return result
                Else
                    Throw ExceptionCls.CreateException(result._ErrorMessage, CStr(CInt(response.StatusCode)))
                End If
            End Using
        End Using
    End Function
End Class
