Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Handlers
Imports System.Threading
Imports CloudinarySDK.JSON
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace CloudinarySDK
    ''' <summary>
    ''' The Cloudinary .NET client. Admin API calls authenticate with the API key and secret (basic
    ''' authentication); uploads and archives are signed with the secret.
    ''' </summary>
    Public Class CClient
        Implements IClient

        Private Const APIbase As String = "https://api.cloudinary.com/v1_1/"

        Public Property CloudName As String
        Public Property APIKey As String
        Public Property APISecret As String

        Public Sub New(CloudName As String, APIKey As String, APISecret As String)
            Me.CloudName = CloudName
            Me.APIKey = APIKey
            Me.APISecret = APISecret
        End Sub

        ''' <summary>
        ''' What Upload sends: FileToUpload is a file path (String), a Stream or a Byte(); the other
        ''' values are optional and left out when empty.
        ''' </summary>
        Public Class Config_UploadOptions
            Property FileToUpload As Object
            Property FileName As String
            Property PublicID As String
            Property Folder As String
            Property Tags As List(Of String)
        End Class

#Region "Requests"
        Private ReadOnly Property AdminUrl As String
            Get
                Return APIbase & CloudName
            End Get
        End Property

        Private Shared Function Pair(Key As String, Value As String) As KeyValuePair(Of String, String)
            Return New KeyValuePair(Of String, String)(Key, Value)
        End Function

        Private Shared Function WithQuery(Url As String, Parameters As IEnumerable(Of KeyValuePair(Of String, String))) As String
            Dim Query = CdYutilities.AsQueryString(Parameters)
            Return If(Query.Length = 0, Url, Url & "?" & Query)
        End Function

        ''' <summary>
        ''' Path segments of a public ID keep their slashes (folders) and escape the rest.
        ''' </summary>
        Private Shared Function EscapePath(Value As String) As String
            Return String.Join("/", Value.Split("/"c).Select(Function(s) Uri.EscapeDataString(s)))
        End Function

        ''' <summary>
        ''' Calls that need one delivery type take upload for all.
        ''' </summary>
        Private Shared Function TypePath(type As CdYutilities.TypeEnum) As String
            Return If(type = CdYutilities.TypeEnum.all, CdYutilities.TypeEnum.upload, type).ToString()
        End Function

        Private Shared Function ListOptions(IncludeTags As Boolean, IncludeContext As Boolean, IncludeModerations As Boolean, Limit As Integer, MoreCursor As String, Order As CdYutilities.OrderEnum?) As List(Of KeyValuePair(Of String, String))
            Return New List(Of KeyValuePair(Of String, String)) From {
                Pair("max_results", Limit.ToString()),
                Pair("next_cursor", MoreCursor),
                Pair("tags", If(IncludeTags, "true", Nothing)),
                Pair("context", If(IncludeContext, "true", Nothing)),
                Pair("moderations", If(IncludeModerations, "true", Nothing)),
                Pair("direction", If(Order.HasValue, Order.Value.ToString(), Nothing))}
        End Function

        Private Shared Function PublicIDs(FilesPublicID As List(Of String)) As IEnumerable(Of KeyValuePair(Of String, String))
            If FilesPublicID Is Nothing OrElse FilesPublicID.Count = 0 Then Throw ExceptionCls.CreateException("No public ID given", "400")
            Return FilesPublicID.Select(Function(id) Pair("public_ids[]", id))
        End Function

        Private Function CreateClient(ReportCls As IProgress(Of ReportStatus), _proxi As ProxyConfig) As HttpClient
            Dim Handler As New HttpClientHandler()
            ' Without a config or with SetProxi False, the handler keeps its default proxy behaviour.
            If _proxi IsNot Nothing AndAlso _proxi.SetProxi = True Then
                Handler.Proxy = New WebProxy($"{_proxi.ProxiIP}:{_proxi.ProxiPort}")
                Handler.UseProxy = True
            End If
            Dim ProgressHandler As New ProgressMessageHandler(Handler)
            If ReportCls IsNot Nothing Then
                AddHandler ProgressHandler.HttpSendProgress, Sub(_sender, e)
                                                                 ReportCls.Report(New ReportStatus With {
                                                                                  .ProgressPercentage = e.ProgressPercentage,
                                                                                  .BytesTransferred = e.BytesTransferred,
                                                                                  .TotalBytes = If(e.TotalBytes, 0),
                                                                                  .TextStatus = "Uploading..."})
                                                             End Sub
            End If
            Dim DoWebRequest As New HttpClient(ProgressHandler)
            DoWebRequest.DefaultRequestHeaders.Authorization = New Headers.AuthenticationHeaderValue("Basic", Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(APIKey & ":" & APISecret)))
            Return DoWebRequest
        End Function

        ''' <summary>
        ''' Sends one call and reads the reply into T (its JSON property keeps the raw reply). An
        ''' error reply becomes a CloudinaryException with the service's message.
        ''' </summary>
        Private Async Function Send(Of T)(Method As HttpMethod, Url As String, Optional Content As HttpContent = Nothing, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional token As CancellationToken = Nothing) As Task(Of T)
            Using DoWebRequest As HttpClient = CreateClient(ReportCls, _proxi)
                Using Request As New HttpRequestMessage(Method, Url)
                    Request.Content = Content
                    Using Fun As HttpResponseMessage = Await DoWebRequest.SendAsync(Request, token).ConfigureAwait(False)
                        Dim GetResult As String = Await Fun.Content.ReadAsStringAsync().ConfigureAwait(False)
                        If Not Fun.IsSuccessStatusCode Then Throw ReadError(GetResult, CInt(Fun.StatusCode))
                        Dim Result As T = JsonConvert.DeserializeObject(Of T)(GetResult)
                        Dim Reply As Object = Result
                        Reply.JSON = JToken.Parse(GetResult)
                        Return Result
                    End Using
                End Using
            End Using
        End Function

        ''' <summary>
        ''' An error reply is {"error":{"message":"..."}}; a reply without one gives the status and
        ''' the text.
        ''' </summary>
        Public Shared Function ReadError(Reply As String, StatusCode As Integer) As CloudinaryException
            Dim Message As String = Nothing
            Try
                Message = CStr(JToken.Parse(Reply).SelectToken("error.message"))
            Catch ex As JsonReaderException
            End Try
            If String.IsNullOrEmpty(Message) Then Message = "HTTP " & StatusCode & ": " & Reply
            Return ExceptionCls.CreateException(Message, StatusCode.ToString())
        End Function
#End Region

#Region "Admin API"
        Public Async Function ListAllFiles(resType As CdYutilities.ResourceTypeEnum, Optional type As CdYutilities.TypeEnum = CdYutilities.TypeEnum.all, Optional IncludeTags As Boolean = False, Optional IncludeContext As Boolean = False, Optional IncludeModerations As Boolean = False, Optional Limit As Integer = 500, Optional MoreCursor As String = Nothing, Optional Order As CdYutilities.OrderEnum? = CdYutilities.OrderEnum.asc) As Task(Of JSON_ListAllFiles) Implements IClient.ListAllFiles
            Dim URL = AdminUrl & "/resources/" & resType.ToString() & If(type = CdYutilities.TypeEnum.all, "", "/" & type.ToString())
            Return Await Send(Of JSON_ListAllFiles)(HttpMethod.Get, WithQuery(URL, ListOptions(IncludeTags, IncludeContext, IncludeModerations, Limit, MoreCursor, Order)))
        End Function

        Public Async Function ContainsTypes() As Task(Of JSON_ContainsTypes) Implements IClient.ContainsTypes
            Return Await Send(Of JSON_ContainsTypes)(HttpMethod.Get, AdminUrl & "/resources")
        End Function

        Public Async Function GetFileMetadata(FilePublicID As String, resType As CdYutilities.ResourceTypeEnum, Optional IncludeTags As Boolean = False, Optional IncludeContext As Boolean = False, Optional IncludeModerations As Boolean = False) As Task(Of JSON_FileMetadata) Implements IClient.GetFileMetadata
            If String.IsNullOrEmpty(FilePublicID) Then Throw ExceptionCls.CreateException("No public ID given", "400")
            Dim URL = AdminUrl & "/resources/" & resType.ToString() & "/upload/" & EscapePath(FilePublicID)
            Return Await Send(Of JSON_FileMetadata)(HttpMethod.Get, WithQuery(URL, ListOptions(IncludeTags, IncludeContext, IncludeModerations, 0, Nothing, Nothing).Skip(1)))
        End Function

        Public Async Function GetFilesMetadata(FilesPublicID As List(Of String), resType As CdYutilities.ResourceTypeEnum, Optional IncludeTags As Boolean = False, Optional IncludeContext As Boolean = False, Optional IncludeModerations As Boolean = False) As Task(Of JSON_ListAllFiles) Implements IClient.GetFilesMetadata
            Dim URL = AdminUrl & "/resources/" & resType.ToString() & "/upload"
            Return Await Send(Of JSON_ListAllFiles)(HttpMethod.Get, WithQuery(URL, PublicIDs(FilesPublicID).Concat(ListOptions(IncludeTags, IncludeContext, IncludeModerations, 0, Nothing, Nothing).Skip(1))))
        End Function

        Public Async Function ListFilesByTag(Tag As String, resType As CdYutilities.ResourceTypeEnum, Optional type As CdYutilities.TypeEnum = CdYutilities.TypeEnum.all, Optional IncludeTags As Boolean = False, Optional IncludeContext As Boolean = False, Optional IncludeModerations As Boolean = False, Optional Limit As Integer = 500, Optional MoreCursor As String = Nothing, Optional Order As CdYutilities.OrderEnum? = CdYutilities.OrderEnum.asc) As Task(Of JSON_ListAllFiles) Implements IClient.ListFilesByTag
            If String.IsNullOrEmpty(Tag) Then Throw ExceptionCls.CreateException("No tag given", "400")
            Dim URL = AdminUrl & "/resources/" & resType.ToString() & "/tags/" & Uri.EscapeDataString(Tag)
            Dim Query = ListOptions(IncludeTags, IncludeContext, IncludeModerations, Limit, MoreCursor, Order)
            Query.Add(Pair("type", If(type = CdYutilities.TypeEnum.all, Nothing, type.ToString())))
            Return Await Send(Of JSON_ListAllFiles)(HttpMethod.Get, WithQuery(URL, Query))
        End Function

        Public Async Function DeleteFile(FilePublicID As String, resType As CdYutilities.ResourceTypeEnum, type As CdYutilities.TypeEnum) As Task(Of JSON_DeleteFile) Implements IClient.DeleteFile
            Return Await DeleteMultipleFiles(New List(Of String) From {FilePublicID}, resType, type)
        End Function

        Public Async Function DeleteMultipleFiles(FilesPublicID As List(Of String), resType As CdYutilities.ResourceTypeEnum, type As CdYutilities.TypeEnum) As Task(Of JSON_DeleteFile) Implements IClient.DeleteMultipleFiles
            Dim URL = AdminUrl & "/resources/" & resType.ToString() & "/" & TypePath(type)
            Return Await Send(Of JSON_DeleteFile)(HttpMethod.Delete, WithQuery(URL, PublicIDs(FilesPublicID)))
        End Function

        Public Async Function DeleteFileByTag(Tag As String, resType As CdYutilities.ResourceTypeEnum) As Task(Of JSON_DeleteFile) Implements IClient.DeleteFileByTag
            If String.IsNullOrEmpty(Tag) Then Throw ExceptionCls.CreateException("No tag given", "400")
            Return Await Send(Of JSON_DeleteFile)(HttpMethod.Delete, AdminUrl & "/resources/" & resType.ToString() & "/tags/" & Uri.EscapeDataString(Tag))
        End Function

        ''' <summary>
        ''' True when the reply names every requested public ID without an error.
        ''' </summary>
        Public Async Function RestoreDeletedFiles(FilesPublicID As List(Of String), resType As CdYutilities.ResourceTypeEnum, type As CdYutilities.TypeEnum) As Task(Of Boolean) Implements IClient.RestoreDeletedFiles
            Dim URL = AdminUrl & "/resources/" & resType.ToString() & "/" & TypePath(type) & "/restore"
            Dim res = Await Send(Of JObject)(HttpMethod.Post, URL, New FormUrlEncodedContent(PublicIDs(FilesPublicID)))
            Return FilesPublicID.All(Function(id) res(id) IsNot Nothing AndAlso res(id)("error") Is Nothing)
        End Function

        ''' <summary>
        ''' True when the service updated the files and none failed.
        ''' </summary>
        Public Async Function ChangeFileAccessMode(FilesPublicID As List(Of String), AccessMode As CdYutilities.AccessModeEnum, resType As CdYutilities.ResourceTypeEnum, type As CdYutilities.TypeEnum) As Task(Of Boolean) Implements IClient.ChangeFileAccessMode
            Dim Form = PublicIDs(FilesPublicID).Concat({Pair("access_mode", AccessMode.ToString())})
            Return UpdatedWithoutFailures(Await Send(Of JObject)(HttpMethod.Post, AdminUrl & "/resources/" & resType.ToString() & "/" & TypePath(type) & "/update_access_mode", New FormUrlEncodedContent(Form)))
        End Function

        Public Async Function ChangeFileAccessModeByTag(Tag As String, AccessMode As CdYutilities.AccessModeEnum, resType As CdYutilities.ResourceTypeEnum, type As CdYutilities.TypeEnum) As Task(Of Boolean) Implements IClient.ChangeFileAccessModeByTag
            If String.IsNullOrEmpty(Tag) Then Throw ExceptionCls.CreateException("No tag given", "400")
            Dim Form = {Pair("tag", Tag), Pair("access_mode", AccessMode.ToString())}
            Return UpdatedWithoutFailures(Await Send(Of JObject)(HttpMethod.Post, AdminUrl & "/resources/" & resType.ToString() & "/" & TypePath(type) & "/update_access_mode", New FormUrlEncodedContent(Form)))
        End Function

        Private Shared Function UpdatedWithoutFailures(res As JObject) As Boolean
            Dim Updated = TryCast(res("updated"), JArray)
            Dim Failed = TryCast(res("failed"), JArray)
            Return Updated IsNot Nothing AndAlso Updated.Count > 0 AndAlso (Failed Is Nothing OrElse Failed.Count = 0)
        End Function

        Public Async Function ListRootFolders() As Task(Of JSON_ListRootFolders) Implements IClient.ListRootFolders
            Return Await Send(Of JSON_ListRootFolders)(HttpMethod.Get, AdminUrl & "/folders")
        End Function

        Public Async Function ListSupFolders(ParentFolderName As String) As Task(Of JSON_ListRootFolders) Implements IClient.ListSupFolders
            If String.IsNullOrEmpty(ParentFolderName) Then Throw ExceptionCls.CreateException("No folder given", "400")
            Return Await Send(Of JSON_ListRootFolders)(HttpMethod.Get, AdminUrl & "/folders/" & EscapePath(ParentFolderName))
        End Function

        Public Async Function UserInfo() As Task(Of JSON_UserInfo) Implements IClient.UserInfo
            Return Await Send(Of JSON_UserInfo)(HttpMethod.Get, AdminUrl & "/usage")
        End Function

        Public Async Function PingCloudinary() As Task(Of JSON_PingCloudinary) Implements IClient.PingCloudinary
            Return Await Send(Of JSON_PingCloudinary)(HttpMethod.Get, AdminUrl & "/ping")
        End Function

        Public Async Function ListTags(resType As CdYutilities.ResourceTypeEnum, Optional StartWith As String = Nothing, Optional Limit As Integer = 500, Optional MoreCursor As String = Nothing) As Task(Of JSON_ListTags) Implements IClient.ListTags
            Dim Query = {Pair("prefix", StartWith), Pair("max_results", Limit.ToString()), Pair("next_cursor", MoreCursor)}
            Return Await Send(Of JSON_ListTags)(HttpMethod.Get, WithQuery(AdminUrl & "/tags/" & resType.ToString(), Query))
        End Function

        ''' <summary>
        ''' ExpressionString is the service's search expression, e.g. "tags=cat AND format=png".
        ''' </summary>
        Public Async Function Search(ExpressionString As String, Optional IncludeTags As Boolean = False, Optional Limit As Integer = 500, Optional MoreCursor As String = Nothing) As Task(Of JSON_Search) Implements IClient.Search
            Dim Query = {Pair("expression", ExpressionString), Pair("max_results", Limit.ToString()), Pair("next_cursor", MoreCursor), Pair("with_field", If(IncludeTags, "tags", Nothing))}
            Return Await Send(Of JSON_Search)(HttpMethod.Get, WithQuery(AdminUrl & "/resources/search", Query))
        End Function

        ''' <summary>
        ''' Files whose name holds NameKeyword.
        ''' </summary>
        Public Async Function SearchByName(NameKeyword As String, Optional IncludeTags As Boolean = False, Optional Limit As Integer = 500, Optional MoreCursor As String = Nothing) As Task(Of JSON_Search) Implements IClient.SearchByName
            If String.IsNullOrEmpty(NameKeyword) Then Throw ExceptionCls.CreateException("No name given", "400")
            Return Await Search("filename:" & NameKeyword, IncludeTags, Limit, MoreCursor)
        End Function
#End Region

#Region "Upload API"
        ''' <summary>
        ''' Creates a zip archive of the files on the service; the reply's JSON holds its url,
        ''' secure_url and resource_count. NoSubfolders stores every file at the archive's root.
        ''' </summary>
        Public Async Function CreateZip(FilesPublicID As List(Of String), resType As CdYutilities.ResourceTypeEnum, Optional NoSubfolders As Boolean = False) As Task(Of JSON_ListAllFiles) Implements IClient.CreateZip
            Dim IDs = PublicIDs(FilesPublicID).ToList()
            Dim Params As New Dictionary(Of String, String) From {
                {"timestamp", CdYutilities.UnixTimestamp()},
                {"mode", "create"},
                {"target_format", "zip"},
                {"flatten_folders", If(NoSubfolders, "true", Nothing)},
                {"public_ids", String.Join(",", FilesPublicID)}}
            Dim Signature = CdYutilities.SignParameters(Params, APISecret)
            Dim Form = Params.Where(Function(p) p.Key <> "public_ids" AndAlso Not String.IsNullOrEmpty(p.Value)).Concat(IDs) _
                             .Concat({Pair("signature", Signature), Pair("api_key", APIKey)})
            Return Await Send(Of JSON_ListAllFiles)(HttpMethod.Post, AdminUrl & "/" & resType.ToString() & "/generate_archive", New FormUrlEncodedContent(Form))
        End Function

        Public Async Function Upload(TheImgType As Config_UploadOptions, resType As CdYutilities.ResourceTypeEnum, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional token As CancellationToken = Nothing) As Task(Of JSON_FileMetadata) Implements IClient.Upload
            Dim FileName As String = TheImgType.FileName
            Dim FileContent As HttpContent
            If TypeOf TheImgType.FileToUpload Is String Then
                Dim FilePath = CStr(TheImgType.FileToUpload)
                If Not IO.File.Exists(FilePath) Then Throw ExceptionCls.CreateException("File not found: " & FilePath, "404")
                If String.IsNullOrEmpty(FileName) Then FileName = IO.Path.GetFileName(FilePath)
                FileContent = New StreamContent(IO.File.OpenRead(FilePath))
            ElseIf TypeOf TheImgType.FileToUpload Is IO.Stream Then
                FileContent = New StreamContent(CType(TheImgType.FileToUpload, IO.Stream))
            ElseIf TypeOf TheImgType.FileToUpload Is Byte() Then
                FileContent = New ByteArrayContent(CType(TheImgType.FileToUpload, Byte()))
            Else
                Throw ExceptionCls.CreateException("Expected a file path, Stream or Byte() to upload", "400")
            End If
            If String.IsNullOrEmpty(FileName) Then FileName = "file"

            Dim Params As New Dictionary(Of String, String) From {
                {"timestamp", CdYutilities.UnixTimestamp()},
                {"public_id", TheImgType.PublicID},
                {"folder", TheImgType.Folder},
                {"tags", If(TheImgType.Tags Is Nothing, Nothing, String.Join(",", TheImgType.Tags))}}
            Params("signature") = CdYutilities.SignParameters(Params, APISecret)
            Params("api_key") = APIKey

            Using Form As New MultipartFormDataContent()
                For Each P In Params.Where(Function(E) Not String.IsNullOrEmpty(E.Value))
                    Form.Add(New StringContent(P.Value), P.Key)
                Next
                Form.Add(FileContent, "file", FileName)
                If ReportCls IsNot Nothing Then ReportCls.Report(New ReportStatus With {.ProgressPercentage = 0, .TextStatus = "Uploading " & FileName})
                Dim res = Await Send(Of JSON_FileMetadata)(HttpMethod.Post, AdminUrl & "/" & resType.ToString() & "/upload", Form, ReportCls, _proxi, token)
                If ReportCls IsNot Nothing Then ReportCls.Report(New ReportStatus With {.Finished = True, .ProgressPercentage = 100, .BytesTransferred = res.bytes, .TotalBytes = res.bytes, .TextStatus = "Upload completed"})
                Return res
            End Using
        End Function

        ''' <summary>
        ''' What ExportToCloud calls: uploads the stream under FileName, letting the service pick the
        ''' resource type. True when the service answered the new resource.
        ''' </summary>
        Public Async Function Upload2Me(StreamToUpload As IO.Stream, FileName As String, ReportCls As IProgress(Of ReportStatus), token As CancellationToken) As Task(Of Boolean)
            Dim res = Await Upload(New Config_UploadOptions With {.FileToUpload = StreamToUpload, .FileName = FileName}, CdYutilities.ResourceTypeEnum.auto, ReportCls, Nothing, token)
            Return res IsNot Nothing AndAlso Not String.IsNullOrEmpty(res.public_id)
        End Function

        ''' <summary>
        ''' True when the cloud name, API key and API secret are all set.
        ''' </summary>
        Public ReadOnly Property IsAuthenticated As Boolean
            Get
                Return Not String.IsNullOrEmpty(CloudName) AndAlso Not String.IsNullOrEmpty(APIKey) AndAlso Not String.IsNullOrEmpty(APISecret)
            End Get
        End Property

        ''' <summary>
        ''' What the HTML screen's import calls: saves the file picked from the cloud into FolderPath
        ''' under its name. ReportCls is called on the caller's context. True when the file was saved.
        ''' </summary>
        Public Async Function DownloadFileToFolder(TheFile As CloudinarySDK.bll.models.File, FolderPath As String, Optional ReportCls As Action(Of ReportStatus) = Nothing, Optional token As CancellationToken = Nothing) As Task(Of Boolean)
            If TheFile Is Nothing OrElse String.IsNullOrEmpty(TheFile.Url) Then Throw ExceptionCls.CreateException("No file given", "400")
            If String.IsNullOrEmpty(FolderPath) OrElse Not IO.Directory.Exists(FolderPath) Then Throw ExceptionCls.CreateException("Folder not found: " & FolderPath, "404")
            Dim Progress As IProgress(Of ReportStatus) = If(ReportCls Is Nothing, Nothing, New Progress(Of ReportStatus)(ReportCls))
            Dim FileName = If(String.IsNullOrEmpty(TheFile.Name), Uri.UnescapeDataString(New Uri(TheFile.Url).Segments.Last()), TheFile.Name)
            Using DoWebRequest As HttpClient = CreateClient(Nothing, Nothing)
                ' The delivery host needs no credentials: the key and secret stay with the API host.
                DoWebRequest.DefaultRequestHeaders.Authorization = Nothing
                Using Fun As HttpResponseMessage = Await DoWebRequest.GetAsync(TheFile.Url, token)
                    If Not Fun.IsSuccessStatusCode Then Throw ReadError(Await Fun.Content.ReadAsStringAsync(), CInt(Fun.StatusCode))
                    Dim Data = Await Fun.Content.ReadAsByteArrayAsync()
                    IO.File.WriteAllBytes(IO.Path.Combine(FolderPath, FileName), Data)
                    If Progress IsNot Nothing Then Progress.Report(New ReportStatus With {.Finished = True, .ProgressPercentage = 100, .BytesTransferred = Data.Length, .TotalBytes = Data.Length, .TextStatus = "Download completed"})
                    Return True
                End Using
            End Using
        End Function
#End Region

    End Class
End Namespace
