Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Handlers
Imports System.Net.Http.Headers
Imports System.Text
Imports System.Threading
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports PrilaTec.JSON

Partial Public Class DClient

    Private _ConnectionSettings As ClientSettings

    ''' <summary>The last reply text of a multiple-file delete.</summary>
    Private mLastResult As String

    ''' <summary>
    ''' The room or folder Upload2Me uploads into; when 0, the first room of the root listing.
    ''' </summary>
    Public Property UploadParentID As Long

    Public Sub New()
        Me.New(New ClientSettings)
    End Sub

    Public Sub New(authToken As String, APIbase As String)
        Me.New(New ClientSettings With {.authToken = authToken, .APIbase = APIbase})
    End Sub

    Public Sub New(settings As ClientSettings)
        ConnectionSettings = settings
    End Sub

    Public Property ConnectionSettings As ClientSettings
        Get
            Return _ConnectionSettings
        End Get
        Set(value As ClientSettings)
            _ConnectionSettings = value
            If value IsNot Nothing Then value.Owner = Me
        End Set
    End Property

    Public Property authToken As String
        Get
            Return ConnectionSettings.authToken
        End Get
        Set(value As String)
            ConnectionSettings.authToken = value
        End Set
    End Property

    Public Property APIbase As String
        Get
            Return ConnectionSettings.APIbase
        End Get
        Set(value As String)
            ConnectionSettings.APIbase = value
        End Set
    End Property

    ''' <summary>
    ''' A client for the service at baseUri with the user's auth token; the token is checked first, and
    ''' a token the service refuses throws.
    ''' </summary>
    Public Shared Async Function GetClientAsByUsernamePassword(token As String, baseUri As String) As Task(Of DClient)
        Dim client As New DClient(token, baseUri)
        If Not Await client.TestVersion() Then
            Throw ExceptionCls.CreateException("The auth token was refused.", CStr(CInt(HttpStatusCode.Unauthorized)))
        End If
        Return client
    End Function

    Public Async Function deleteMultipleFiles(ids As List(Of UInt64)) As Task(Of JSON_DeleteFile)
        Return Await SendDeleteRequest(ids.Select(Function(i) CStr(i)).ToList())
    End Function

    Public Async Function deleteMultipleFolders(ids As List(Of UInt64)) As Task(Of JSON_DeleteFile)
        Return Await SendDeleteRequest(ids.Select(Function(i) CStr(i)).ToList())
    End Function

    Public Async Function deleteMultiple(nodes As List(Of Node)) As Task(Of JSON_DeleteFile)
        Return Await SendDeleteRequest(nodes.Select(Function(n) CStr(n.id)).ToList())
    End Function

    ''' <summary>
    ''' Uploads a stream as a new file into UploadParentID (or the first room), reporting the bytes sent.
    ''' </summary>
    Public Async Function Upload2Me(FileStream As Stream, FileName As String, ReportCls As IProgress(Of ReportStatus), _Token As CancellationToken) As Task(Of Boolean)
        If ReportCls Is Nothing Then ReportCls = New Progress(Of ReportStatus)
        ReportCls.Report(New ReportStatus With {.Finished = False, .TextStatus = "Uploading..."})

        Dim parentID As Long = UploadParentID
        If parentID = 0 Then
            Dim root = Await RootListFiles()
            Dim room = root.items?.FirstOrDefault(Function(n) n.File_Folder = JSON_FileFolderMetadata.fileORfolder.room)
            If room Is Nothing Then Throw ExceptionCls.CreateException("There is no room to upload into.", CStr(CInt(HttpStatusCode.NotFound)))
            parentID = room.id
        End If

        ' 1: open an upload channel for the new file.
        Dim init = Await FileUploadInit(FileName, CStr(parentID))
        Dim channel As JSON_GetUploadLink = init.JSON.ToObject(Of JSON_GetUploadLink)()

        ' 2: send the content to the channel's upload address.
        Dim progress As New ProgressMessageHandler(New HttpClientHandler)
        AddHandler progress.HttpSendProgress, Sub(sender, e)
                                                  ReportCls.Report(New ReportStatus With {
                                                                   .Finished = False,
                                                                   .ProgressPercentage = e.ProgressPercentage,
                                                                   .BytesTransferred = e.BytesTransferred,
                                                                   .TotalBytes = If(e.TotalBytes, 0),
                                                                   .TextStatus = "Uploading..."})
                                              End Sub
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client As New HttpClient(progress)
            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue(acceptHeader))
            client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd(_USS)
            client.Timeout = Timeout.InfiniteTimeSpan
            Using form As New MultipartFormDataContent
                form.Add(New StreamContent(FileStream), "file", FileName)
                Using response = Await client.PostAsync(channel.uploadUrl, form, _Token).ConfigureAwait(False)
                    If Not response.IsSuccessStatusCode Then
                        Dim err = JsonConvert.DeserializeObject(Of JSON_GetUploadLink)(Await response.Content.ReadAsStringAsync())
                        Throw ExceptionCls.CreateException(err?._ErrorMessage, CStr(CInt(response.StatusCode)))
                    End If
                End Using
            End Using

            ' 3: close the channel; the service then creates the file node.
            Dim request As New HttpRequestMessage(HttpMethod.Put, APIbase & "nodes/files/uploads/" & channel.uploadId)
            request.Content = New StringContent(JsonConvert.SerializeObject(New CompleteFileUploadRequest With {.resolutionStrategy = "autorename"}), Encoding.UTF8, acceptHeader)
            Using response = Await client.SendAsync(request, _Token).ConfigureAwait(False)
                Dim result = Await response.Content.ReadAsStringAsync()
                Dim file = JsonConvert.DeserializeObject(Of JSON_FileMetadata)(result)
                If response.StatusCode <> HttpStatusCode.Created Then
                    Throw ExceptionCls.CreateException(file?._ErrorMessage, CStr(CInt(response.StatusCode)))
                End If
            End Using
        End Using

        ReportCls.Report(New ReportStatus With {.Finished = True, .ProgressPercentage = 100, .TextStatus = "Uploaded"})
        Return True
    End Function

End Class
