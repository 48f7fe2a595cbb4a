Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Handlers
Imports System.Threading
Imports UpthereSDK.JSON
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace UpthereSDK
''' <summary>
''' The Upthere .NET client. Every call carries the session token as a bearer token; folder calls
''' go to upthere.io/api, transfers to files.upthere.io. Calls whose reply class has _ErrorMessage
''' answer the service's error there; List and Search throw an UpthereException instead.
''' </summary>
Public Class UClient
    Implements IClient

    Private Const APIbase As String = "https://upthere.io/api/"
    Private Const FilesBase As String = "https://files.upthere.io/files/v1/"

    ''' <summary>
    ''' The Upthere app the token was issued for.
    ''' </summary>
    Public Enum ServicesEnum
        vemio
    End Enum

    Public Enum SortByEnum
        CreateTime
        Filename
    End Enum

    ''' <summary>
    ''' The member names are the type values the service takes; all sends no filter.
    ''' </summary>
    Public Enum FileTypeFilterEnum
        all
        image
        video
        audio
        document
        folder
    End Enum

    ''' <summary>
    ''' Local: FileToUpload is a file path. DataObject: a Stream or a Byte() holding the data.
    ''' SrcFileID: the doc_id of a file already stored, copied under the new name.
    ''' </summary>
    Public Enum UploadTypes
        Local
        DataObject
        SrcFileID
    End Enum

    Public Property Service As ServicesEnum
    Public Property AccessToken As String
    ''' <summary>
    ''' The folder that List reads and Upload writes into, e.g. "/" or "/Exports".
    ''' </summary>
    Public Property RootPath As String

    Public Sub New(Service As ServicesEnum, AccessToken As String, RootPath As String)
        Me.Service = Service
        Me.AccessToken = AccessToken
        Me.RootPath = If(String.IsNullOrEmpty(RootPath), "/", RootPath)
    End Sub

#Region "Requests"
    Private Function CreateClient(ReportCls As IProgress(Of ReportStatus), _proxi As ProxyConfig, Optional TimeOut As Integer = 0) As HttpClient
        Dim Handler As New HttpClientHandler()
        ' Without a config or with SetProxi False, the handler keeps its default proxy behaviour.
        If _proxi IsNot Nothing AndAlso _proxi.SetProxi = True Then
            Handler.Proxy = New WebProxy($"{_proxi.ProxiIP}:{_proxi.ProxiPort}")
            Handler.UseProxy = True
        End If
        Dim ProgressHandler As New ProgressMessageHandler(Handler)
        If ReportCls IsNot Nothing Then
            AddHandler ProgressHandler.HttpSendProgress, Sub(_sender, e)
                                                             ReportCls.Report(New ReportStatus With {.ProgressPercentage = e.ProgressPercentage, .BytesTransferred = e.BytesTransferred, .TotalBytes = If(e.TotalBytes, 0), .TextStatus = "Uploading..."})
                                                         End Sub
            AddHandler ProgressHandler.HttpReceiveProgress, Sub(_sender, e)
                                                                ReportCls.Report(New ReportStatus With {.ProgressPercentage = e.ProgressPercentage, .BytesTransferred = e.BytesTransferred, .TotalBytes = If(e.TotalBytes, 0), .TextStatus = "Downloading..."})
                                                            End Sub
        End If
        Dim DoWebRequest As New HttpClient(ProgressHandler)
        ' Zero keeps HttpClient's 100 seconds; Integer.MaxValue means no timeout.
        If TimeOut = Integer.MaxValue Then
            DoWebRequest.Timeout = System.Threading.Timeout.InfiniteTimeSpan
        ElseIf TimeOut > 0 Then
            DoWebRequest.Timeout = TimeSpan.FromSeconds(TimeOut)
        End If
        DoWebRequest.DefaultRequestHeaders.Authorization = New Headers.AuthenticationHeaderValue("Bearer", AccessToken)
        Return DoWebRequest
    End Function

    ''' <summary>
    ''' The message of an error reply: {"error":"..."}; a reply without one gives the status and the
    ''' text.
    ''' </summary>
    Public Shared Function ReadError(Reply As String, StatusCode As Integer) As String
        Try
            Dim j = JToken.Parse(Reply)
            If j.Type = JTokenType.Object AndAlso j("error") IsNot Nothing Then Return CStr(j("error"))
        Catch ex As JsonReaderException
        End Try
        Return "HTTP " & StatusCode & ": " & Reply
    End Function

    ''' <summary>
    ''' Sends one call and answers the reply text; an error status or an error reply throws an
    ''' UpthereException with the service's message.
    ''' </summary>
    Private Async Function Send(Method As HttpMethod, Url As String, Optional Content As HttpContent = Nothing, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional token As CancellationToken = Nothing) As Task(Of String)
        Using DoWebRequest As HttpClient = CreateClient(ReportCls, _proxi)
            Using Request As New HttpRequestMessage(Method, Url)
                Request.Content = Content
                Using Fun As HttpResponseMessage = Await DoWebRequest.SendAsync(Request, token).ConfigureAwait(False)
                    Dim GetResult As String = Await Fun.Content.ReadAsStringAsync().ConfigureAwait(False)
                    If Not Fun.IsSuccessStatusCode OrElse GetResult.TrimStart().StartsWith("{") AndAlso JObject.Parse(GetResult)("error") IsNot Nothing Then
                        Throw ExceptionCls.CreateException(ReadError(GetResult, CInt(Fun.StatusCode)), CInt(Fun.StatusCode).ToString())
                    End If
                    Return GetResult
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Send for the reply classes that carry _ErrorMessage: the service's error lands there
    ''' instead of being thrown; JSON keeps the raw reply.
    ''' </summary>
    Private Async Function SendFor(Of T As New)(Method As HttpMethod, Url As String, Optional Content As HttpContent = Nothing, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional token As CancellationToken = Nothing) As Task(Of T)
        Dim Result As Object
        Try
            Dim GetResult = Await Send(Method, Url, Content, ReportCls, _proxi, token)
            Result = JsonConvert.DeserializeObject(Of T)(GetResult)
            Result.JSON = JToken.Parse(GetResult)
        Catch ex As UpthereException
            Result = New T()
            Result._ErrorMessage = ex.Message
        End Try
        Return CType(Result, T)
    End Function

    ''' <summary>
    ''' Fetches a download or thumbnail into a MemoryStream at position 0.
    ''' </summary>
    Private Async Function FetchStream(Url As String, ReportCls As IProgress(Of ReportStatus), _proxi As ProxyConfig, TimeOut As Integer, token As CancellationToken) As Task(Of IO.Stream)
        Using DoWebRequest As HttpClient = CreateClient(ReportCls, _proxi, TimeOut)
            Using Fun As HttpResponseMessage = Await DoWebRequest.GetAsync(Url, token).ConfigureAwait(False)
                If Not Fun.IsSuccessStatusCode Then
                    Dim StatusCode = CInt(Fun.StatusCode)
                    Throw ExceptionCls.CreateException(ReadError(Await Fun.Content.ReadAsStringAsync().ConfigureAwait(False), StatusCode), StatusCode.ToString())
                End If
                Dim Data = Await Fun.Content.ReadAsByteArrayAsync().ConfigureAwait(False)
                If ReportCls IsNot Nothing Then ReportCls.Report(New ReportStatus With {.Finished = True, .ProgressPercentage = 100, .BytesTransferred = Data.Length, .TotalBytes = Data.Length, .TextStatus = "Download completed"})
                Return New IO.MemoryStream(Data)
            End Using
        End Using
    End Function

    Private Shared Function ListQuery(Limit As Integer, filter As FileTypeFilterEnum, SortBy As SortByEnum, AZ As Boolean) As Dictionary(Of String, String)
        Return New Dictionary(Of String, String) From {
            {"limit", Limit.ToString()},
            {"type", If(filter = FileTypeFilterEnum.all, Nothing, filter.ToString())},
            {"sort", SortBy.ToString().ToLowerInvariant()},
            {"order", If(AZ, "asc", "desc")}}
    End Function

    Private Shared Function Objects(Reply As String) As List(Of JSON_List)
        Dim Items = JToken.Parse(Reply)("objects")
        Return If(Items Is Nothing, New List(Of JSON_List), Items.ToObject(Of List(Of JSON_List))())
    End Function
#End Region

    Public Async Function UserInfo(UserID As String) As Task(Of JSON_UserInfo) Implements IClient.UserInfo
        Try
            Dim Query = UTutilities.AsQueryString(New Dictionary(Of String, String) From {{"user", UserID}})
            Return Await SendFor(Of JSON_UserInfo)(HttpMethod.Get, APIbase & "account/userinfo" & If(Query.Length = 0, "", "?" & Query))
        Catch ex As Exception
            ' The contract says this call cannot throw: a failed request comes back as the error.
            Return New JSON_UserInfo With {._ErrorMessage = ex.Message}
        End Try
    End Function

    Public Async Function List(Limit As Integer, filter As FileTypeFilterEnum, SortBy As SortByEnum, AZ As Boolean) As Task(Of List(Of JSON_List)) Implements IClient.List
        Dim Query = ListQuery(Limit, filter, SortBy, AZ)
        Query.Add("path", RootPath)
        Return Objects(Await Send(HttpMethod.Get, APIbase & "dir/list?" & UTutilities.AsQueryString(Query)))
    End Function

    Public Async Function Search(SearchKeyword As String, Limit As Integer, FileTypeFilter As FileTypeFilterEnum, SortBy As SortByEnum, AZ As Boolean) As Task(Of List(Of JSON_List)) Implements IClient.Search
        ' Without a keyword the search is the folder listing.
        If String.IsNullOrWhiteSpace(SearchKeyword) Then Return Await List(Limit, FileTypeFilter, SortBy, AZ)
        Dim Query = ListQuery(Limit, FileTypeFilter, SortBy, AZ)
        Query.Remove("type")
        Query.Add("q", SearchKeyword)
        Query.Add("t", If(FileTypeFilter = FileTypeFilterEnum.all, Nothing, FileTypeFilter.ToString()))
        Return Objects(Await Send(HttpMethod.Get, APIbase & "search/?" & UTutilities.AsQueryString(Query)))
    End Function

    Public Async Function DirectLink(FileID As String, BranchID As String, DirectID As String, Optional wid As String = Nothing, Optional hig As String = Nothing) As Task(Of JSON_CreateDirectLink) Implements IClient.DirectLink
        Dim Form As New Dictionary(Of String, String) From {{"doc_id", FileID}, {"branch_id", BranchID}}
        Dim res = Await SendFor(Of JSON_CreateDirectLink)(HttpMethod.Post, APIbase & "access_control/link", New FormUrlEncodedContent(Form.Where(Function(p) Not String.IsNullOrEmpty(p.Value))))
        res._directid = DirectID
        res.Width = wid
        res.Height = hig
        Return res
    End Function

    Public Async Function Rename(FileID As String, BranchID As String, NewName As String) As Task(Of JSON_Rename) Implements IClient.Rename
        If String.IsNullOrWhiteSpace(NewName) OrElse NewName.IndexOfAny({"/"c, "\"c}) >= 0 Then Throw ExceptionCls.CreateException("Invalid File Name", "400")
        Dim Form As New Dictionary(Of String, String) From {{"doc_id", FileID}, {"branch_id", BranchID}, {"name", NewName}}
        Return Await SendFor(Of JSON_Rename)(HttpMethod.Post, APIbase & "dir/rename", New FormUrlEncodedContent(Form.Where(Function(p) Not String.IsNullOrEmpty(p.Value))))
    End Function

    Public Async Function Delete(FileID As String, BranchID As String) As Task(Of JSON_Delete) Implements IClient.Delete
        Dim Form As New Dictionary(Of String, String) From {{"doc_id", FileID}, {"branch_id", BranchID}}
        Return Await SendFor(Of JSON_Delete)(HttpMethod.Post, APIbase & "dir/delete", New FormUrlEncodedContent(Form.Where(Function(p) Not String.IsNullOrEmpty(p.Value))))
    End Function

    Public Async Function Download(_ID As String, _DirectID As String, _ViewID As String, _BranchID As String, FileSaveDir As String, FileName As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional TimeOut As Integer = 60, Optional token As CancellationToken = Nothing) As Task Implements IClient.Download
        If String.IsNullOrEmpty(FileSaveDir) OrElse Not IO.Directory.Exists(FileSaveDir) Then Throw ExceptionCls.CreateException("Folder not found: " & FileSaveDir, "404")
        If String.IsNullOrEmpty(FileName) Then Throw ExceptionCls.CreateException("Invalid File Name", "400")
        Using Source = Await DownloadFileAsStream(_ID, _DirectID, _ViewID, _BranchID, ReportCls, _proxi, TimeOut, token)
            Using Target = IO.File.Create(IO.Path.Combine(FileSaveDir, FileName))
                Await Source.CopyToAsync(Target, 81920, token)
            End Using
        End Using
    End Function

    Public Async Function DownloadFileAsStream(_FileID As String, _DirectID As String, _ViewID As String, _BranchID As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional TimeOut As Integer = 60, Optional token As CancellationToken = Nothing) As Task(Of IO.Stream) Implements IClient.DownloadFileAsStream
        If String.IsNullOrEmpty(_FileID) Then Throw ExceptionCls.CreateException("No file ID given", "400")
        Dim Query As New Dictionary(Of String, String) From {{"doc", _FileID}, {"direct", _DirectID}, {"view", _ViewID}, {"branch", _BranchID}}
        Return Await FetchStream(FilesBase & "download?" & UTutilities.AsQueryString(Query), ReportCls, _proxi, TimeOut, token)
    End Function

    Public Async Function Upload(FileToUpload As Object, UploadType As UploadTypes, FileName As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional token As CancellationToken = Nothing) As Task(Of JSON_UploadLocal) Implements IClient.Upload
        Dim Form As New MultipartFormDataContent()
        Select Case UploadType
            Case UploadTypes.Local
                If Not TypeOf FileToUpload Is String OrElse Not IO.File.Exists(CStr(FileToUpload)) Then Throw ExceptionCls.CreateException("File not found: " & CStr(FileToUpload), "404")
                If String.IsNullOrEmpty(FileName) Then FileName = IO.Path.GetFileName(CStr(FileToUpload))
                Form.Add(New StreamContent(IO.File.OpenRead(CStr(FileToUpload))), "file", IO.Path.GetFileName(FileName))
            Case UploadTypes.DataObject
                If TypeOf FileToUpload Is IO.Stream Then
                    Form.Add(New StreamContent(CType(FileToUpload, IO.Stream)), "file", IO.Path.GetFileName(If(FileName, "-")))
                ElseIf TypeOf FileToUpload Is Byte() Then
                    Form.Add(New ByteArrayContent(CType(FileToUpload, Byte())), "file", IO.Path.GetFileName(If(FileName, "-")))
                Else
                    Throw ExceptionCls.CreateException("Expected Stream or Byte() , Found Something Else", "400")
                End If
            Case UploadTypes.SrcFileID
                If String.IsNullOrEmpty(TryCast(FileToUpload, String)) Then Throw ExceptionCls.CreateException("Expected the source File ID", "400")
                Form.Add(New StringContent(CStr(FileToUpload)), "src_doc_id")
            Case Else
                Throw ExceptionCls.CreateException("Unknown upload type", "400")
        End Select
        If String.IsNullOrWhiteSpace(FileName) Then Throw ExceptionCls.CreateException("Invalid File Name", "400")

        Dim Query As New Dictionary(Of String, String) From {{"path", RootPath}, {"name", FileName}}
        If ReportCls IsNot Nothing Then ReportCls.Report(New ReportStatus With {.ProgressPercentage = 0, .TextStatus = "Uploading " & FileName})
        Dim res = Await SendFor(Of JSON_UploadLocal)(HttpMethod.Post, FilesBase & "upload?" & UTutilities.AsQueryString(Query), Form, ReportCls, _proxi, token)
        If ReportCls IsNot Nothing Then ReportCls.Report(New ReportStatus With {.Finished = True, .ProgressPercentage = 100, .TextStatus = If(res._ErrorMessage, "Upload completed"),
                                                                                .BytesTransferred = If(res.Metadata Is Nothing, 0, res.Metadata.size), .TotalBytes = If(res.Metadata Is Nothing, 0, res.Metadata.size)})
        Return res
    End Function

    Public Async Function Thumbnail(PreviewUrl As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional TimeOut As Integer = 60, Optional token As CancellationToken = Nothing) As Task(Of IO.Stream) Implements IClient.Thumbnail
        If String.IsNullOrEmpty(PreviewUrl) Then Throw ExceptionCls.CreateException("No preview URL given", "400")
        Return Await FetchStream(PreviewUrl, ReportCls, _proxi, TimeOut, token)
    End Function

    ''' <summary>
    ''' What ExportToCloud calls: uploads the stream as FileName into RootPath. True when the
    ''' service stored it.
    ''' </summary>
    Public Async Function Upload2Me(StreamToUpload As IO.Stream, FileName As String, ReportCls As IProgress(Of ReportStatus), token As CancellationToken) As Task(Of Boolean)
        Dim res = Await Upload(StreamToUpload, UploadTypes.DataObject, FileName, ReportCls, Nothing, token)
        Return res._ErrorMessage Is Nothing AndAlso Not String.IsNullOrEmpty(res.doc_id)
    End Function

    ''' <summary>
    ''' True when a session token is set.
    ''' </summary>
    Public ReadOnly Property IsAuthenticated As Boolean
        Get
            Return Not String.IsNullOrEmpty(AccessToken)
        End Get
    End Property

    ''' <summary>
    ''' What the HTML screen's import calls: saves the file picked from the cloud into FolderPath
    ''' under its name, through Download. ReportCls is called on the caller's context. True when
    ''' the file was saved.
    ''' </summary>
    Public Async Function DownloadFileToFolder(TheFile As UpthereSDK.bll.models.File, FolderPath As String, Optional ReportCls As Action(Of ReportStatus) = Nothing, Optional token As CancellationToken = Nothing) As Task(Of Boolean)
        If TheFile Is Nothing Then Throw ExceptionCls.CreateException("No file given", "400")
        Dim Progress As IProgress(Of ReportStatus) = If(ReportCls Is Nothing, Nothing, New Progress(Of ReportStatus)(ReportCls))
        Await Download(TheFile.FileID, TheFile.DirectID, TheFile.ViewID, TheFile.BranchID, FolderPath, TheFile.Name, Progress, Nothing, 60, token)
        Return True
    End Function

End Class
End Namespace
