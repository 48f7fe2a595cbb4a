Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Security.Cryptography
Imports System.Threading
Imports MediafireSDK.JSON
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class MClient
    Implements IClient

    Public Sub New(sessionToken As String)
        authToken = sessionToken
    End Sub

    ''' <summary>The session token every call sends; the renewing calls replace it.</summary>
    Public Property authToken As String
    ''' <summary>The account's e-mail and password, from which action tokens are signed.</summary>
    Public Property Email As String
    Public Property Password As String

    Public Property APIbase As String = "https://www.mediafire.com/api/1.5/" Implements IClient.APIbase

    Private ReadOnly APIserver As APIServersEnum = APIServersEnum.www

    ''' <summary>The client itself: the session token and API address the calls read.</summary>
    Private ReadOnly Property CurrentClientState As MClient
        Get
            Return Me
        End Get
    End Property

    Private ReadOnly Property INFO As MClient
        Get
            Return Me
        End Get
    End Property

    Private Const QueryForReadConnector As String = "folder/search.php"
    Private Const QueryForListFolders As String = "folder/get_content.php"
    Private Const Error_PathIsTooShort As String = "It's impossible to check short or empty name. Check more than 3-letters-length."

    Private Function RenewToken(sessionToken As String) As Task(Of JSON_RenewToken)
        Return session_renew_token(sessionToken)
    End Function

    ''' <summary>Moves the folders (comma-separated keys) to the trash.</summary>
    Public Async Function TrashFolder(folderKeys As String) As Task(Of JSON_CopyFolder)
        Dim parameters As New Dictionary(Of String, String)
        parameters.Add("session_token", authToken)
        parameters.Add("response_format", "json")
        parameters.Add("folder_key", folderKeys)
        Using client As New HttpClient()
            Using response = Await client.PostAsync(APIbase & C_FMTypes.url_folder_trash & FMutilities.AsQueryString(parameters), Nothing).ConfigureAwait(False)
                Dim text = Await response.Content.ReadAsStringAsync()
                Dim result = JsonConvert.DeserializeObject(Of JSON_CopyFolder)(text, New JsonSerializerSettings With {.MissingMemberHandling = MissingMemberHandling.Ignore})
                If response.StatusCode = HttpStatusCode.OK Then
                    result.JSON = JToken.Parse(text)
                    Return result
                End If
                Throw ExceptionCls.CreateException(result.response._ErrorMessage, CStr(CInt(response.StatusCode)))
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Uploads the stream as name into the root folder (upload/simple), then polls the upload until
    ''' the service has stored it. True when it did; False when the service refused or failed it.
    ''' </summary>
    Public Async Function Upload2Me(stream As Stream, name As String, ReportCls As IProgress(Of ReportStatus), token As CancellationToken) As Task(Of Boolean)
        Dim data As Byte()
        Using ms As New MemoryStream()
            Await stream.CopyToAsync(ms, 81920, token).ConfigureAwait(False)
            data = ms.ToArray()
        End Using
        Dim hash As String
        Using sha = SHA256.Create()
            hash = String.Concat(sha.ComputeHash(data).Select(Function(b) b.ToString("x2")))
        End Using
        ReportCls?.Report(New ReportStatus With {.TextStatus = "Uploading " & name, .ProgressPercentage = "0", .BytesTransferred = "0", .TotalBytes = CStr(data.Length)})

        Dim parameters As New Dictionary(Of String, String)
        parameters.Add("session_token", authToken)
        parameters.Add("response_format", "json")
        parameters.Add("action_on_duplicate", ActionOnDuplicateTypes.keep.ToString())
        Using client As New HttpClient()
            Dim content As New ByteArrayContent(data)
            content.Headers.ContentType = New Headers.MediaTypeHeaderValue("application/octet-stream")
            Dim request As New HttpRequestMessage(HttpMethod.Post, APIbase & "upload/simple.php" & FMutilities.AsQueryString(parameters)) With {.Content = content}
            request.Headers.Add("x-filename", name)
            request.Headers.Add("x-filesize", CStr(data.Length))
            request.Headers.Add("x-filehash", hash)
            Dim key As String
            Using response = Await client.SendAsync(request, token).ConfigureAwait(False)
                Dim reply = JToken.Parse(Await response.Content.ReadAsStringAsync())
                If response.StatusCode <> HttpStatusCode.OK OrElse CStr(reply.SelectToken("response.doupload.result")) <> "0" Then
                    ReportCls?.Report(New ReportStatus With {.TextStatus = CStr(reply.SelectToken("response.message")), .Finished = True, .TotalBytes = CStr(data.Length), .BytesTransferred = "0", .ProgressPercentage = "0"})
                    Return False
                End If
                key = CStr(reply.SelectToken("response.doupload.key"))
            End Using
            ReportCls?.Report(New ReportStatus With {.TextStatus = "Processing " & name, .ProgressPercentage = "100", .BytesTransferred = CStr(data.Length), .TotalBytes = CStr(data.Length)})

            ' Status 99 means the service has finished with the upload; fileerror tells a failure.
            Dim poll As New Dictionary(Of String, String)
            poll.Add("session_token", authToken)
            poll.Add("response_format", "json")
            poll.Add("key", key)
            Do
                Using response = Await client.GetAsync(APIbase & "upload/poll_upload.php" & FMutilities.AsQueryString(poll), token).ConfigureAwait(False)
                    Dim reply = JToken.Parse(Await response.Content.ReadAsStringAsync())
                    Dim status = CStr(reply.SelectToken("response.doupload.status"))
                    Dim fileError = CStr(reply.SelectToken("response.doupload.fileerror"))
                    If response.StatusCode <> HttpStatusCode.OK OrElse Not String.IsNullOrEmpty(fileError) Then
                        ReportCls?.Report(New ReportStatus With {.TextStatus = "Upload failed: " & fileError, .Finished = True, .OperationStatus = reply})
                        Return False
                    End If
                    If status = "99" Then
                        ReportCls?.Report(New ReportStatus With {.TextStatus = "Uploaded " & name, .Finished = True, .ProgressPercentage = "100", .BytesTransferred = CStr(data.Length), .TotalBytes = CStr(data.Length), .OperationStatus = reply})
                        Return True
                    End If
                End Using
                Await Task.Delay(500, token).ConfigureAwait(False)
            Loop
        End Using
    End Function
End Class

''' <summary>The name the program creates the MediaFire client by.</summary>
Public Class FClient
    Inherits MClient

    Public Sub New(sessionToken As String)
        MyBase.New(sessionToken)
    End Sub
End Class
