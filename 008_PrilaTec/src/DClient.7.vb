' Deletes files on the server for DClient. The IClient deletion overloads pass their arguments to
' ConnectionSettings and return its JSON_DeleteFile result unchanged. SendDeleteRequest performs
' the HTTP DELETE itself. It sends the node IDs as a JSON body to an address built from
' ConnectionSettings.APIbase, using ConnectionSettings.authToken as a header value, reports a 204
' reply as success and turns every other reply into an exception.
Option Strict On

Imports System.IO
Imports System.Net
Imports System.Net.Http.Headers
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports System.Text
Imports System.Threading
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports PrilaTec.DClient
Imports PrilaTec.Support
Imports System.Threading.Tasks

''' <summary>
''' Klasse des Solnenex-Clients
''' </summary>
Partial Public Class DClient
    Implements IClient

    Public Async Function DeleteFile(ByVal File As JSON.JSON_DeleteFile) As Threading.Tasks.Task(Of JSON.JSON_DeleteFile) Implements IClient.DeleteFile
        Return Await ConnectionSettings.DeleteFile(File)
    End Function


    Public Async Function DeleteFile(ByVal File As String) As Threading.Tasks.Task(Of JSON.JSON_DeleteFile) Implements IClient.DeleteFile
        Return Await ConnectionSettings.DeleteFile(File)
    End Function

    Public Async Function SendDeleteRequest(ByVal FileIDs As List(Of String)) As Threading.Tasks.Task(Of JSON.JSON_DeleteFile)
        ' Sets a process-wide value, so TLS 1.2 becomes the only protocol for every later
        ' ServicePointManager-based connection in the application, not just this request.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client As New HttpClient()
            ' The same pooled string is used again as the body's media type, so the Accept header
            ' and the content type always match.
            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue(StringPool.ReadString(1043)))
            client.DefaultRequestHeaders.Add(StringPool.ReadString(1076), ConnectionSettings.authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd(StringPool.ReadString(1109))
            client.DefaultRequestHeaders.ConnectionClose = True
            ' With an infinite timeout, the await below finishes only when the server answers or
            ' the connection fails.
            client.Timeout = System.Threading.Timeout.InfiniteTimeSpan

            Dim request As New HttpRequestMessage()
            request.Method = HttpMethod.Delete
            request.RequestUri = New Uri(ConnectionSettings.APIbase & StringPool.ReadString(1765))

            ' The download request body type is used here for its nodeIds property; the list is
            ' serialised as given, so an empty list still sends a request.
            Dim body As New DownloadRequestBody With {.nodeIds = FileIDs}
            Dim content As New StringContent(JsonConvert.SerializeObject(body), Encoding.UTF8, StringPool.ReadString(1043))
            request.Content = content

            Dim response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using responseContent As HttpContent = response.Content
                Dim responseString As String = Await responseContent.ReadAsStringAsync()
                ' Only 204 counts as success; a 200 with a body falls through to the error path
                ' like any other status.
                If response.StatusCode = HttpStatusCode.NoContent Then
                    Dim deleted As New JSON.JSON_DeleteFile With {.Success = True}
                    Return deleted
                End If
                Dim errorResult As JSON.JSON_DeleteFile = JsonConvert.DeserializeObject(Of JSON.JSON_DeleteFile)(responseString)
                errorResult.JSON = JToken.Parse(responseString)
                errorResult.Success = False
                ' The status code is passed as its number in text, so NotFound becomes CInt 404
                ' and then the string 404.
                Throw ExceptionCls.CreateException(errorResult._ErrorMessage, CStr(CInt(response.StatusCode)))
            End Using
        End Using
    End Function

    Public Async Function DeleteMultipleFiles(ByVal Files As JSON.JSON_DeleteMultipleFiles) As Threading.Tasks.Task(Of JSON.JSON_DeleteFile) Implements IClient.DeleteMultipleFiles
        Return Await ConnectionSettings.DeleteMultipleFiles(Files)
    End Function

    ''' <summary>
    ''' FolderID is not forwarded; only FileIDs reach ConnectionSettings, so this overload and the
    ''' ParentPath overload behave the same way.
    ''' </summary>
    Public Async Function DeleteMultipleFiles(ByVal FolderID As Integer, ByVal FileIDs As List(Of String)) As Threading.Tasks.Task(Of JSON.JSON_DeleteFile) Implements IClient.DeleteMultipleFiles
        Return Await ConnectionSettings.DeleteMultipleFiles(FileIDs)
    End Function

    Public Async Function DeleteMultipleFiles(ByVal ParentPath As String, ByVal FileIDs As List(Of String)) As Threading.Tasks.Task(Of JSON.JSON_DeleteFile) Implements IClient.DeleteMultipleFiles
        Return Await ConnectionSettings.DeleteMultipleFiles(FileIDs)
    End Function
End Class
