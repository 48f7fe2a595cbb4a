Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Handlers
Imports System.Threading
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

' The client's address, API key, auth token, proxy and the options and paths of the calls in HClient.2.vb.
Partial Public Class HClient

    ''' <summary>The service's address; every path of the client is relative to it.</summary>
    Public Property APIbase As String = "https://api.imageshack.com/v2/"
    Public Property ApiKey As String
    ''' <summary>The auth_token that Get_Token's sign-in returns.</summary>
    Public Property AuthToken As String
    Public Property proxi As New ProxyConfig

    Private Const ApiKeyHeader As String = "X-API-KEY"

    ''' <summary>The raw text of the last reply of the calls in HClient.2.vb.</summary>
    Public JSON As String

    ' Options the calls in HClient.2.vb send; Nothing leaves the option out of the query.
    Public Property album_sort_by As String
    Public Property image_sort_by As String
    Public Property sort_direction As String
    Public Property private_filter As String
    Public Property semi_private_filter As String
    Public Property link_access As String
    Public Property KeyWords As String
    Public Property tags_type As String
    Public Property PageToList As String = "1"
    Public Property LimitResultSize As String = "20"

    ' Paths of the calls in HClient.2.vb: the last placeholder takes the reply format suffix.
    Private Const JSONresponseformat As String = ""
    Private Const ListAllAlbums_constructor1 As String = "albums{0}"
    Private Const CreateAlbum_constructor1 As String = "albums{0}"
    Private Const EditAlbum_constructor1 As String = "albums/{0}{1}"
    Private Const DeleteAlbum_constructor1 As String = "albums/{0}{1}"
    Private Const AddImageToAlbum_constructor1 As String = "albums/{0}/images/{1}{2}"
    Private Const ListAllImages_constructor1 As String = "albums/{0}{1}"
    Private Const User_GetUserTags_constructor1 As String = "user/{0}/tags{1}"
    Private Const User_GetUserUsage_constructor1 As String = "user/{0}/usage{1}"
    Private Const ListMyImages_constructor1 As String = "images{0}"
    Private Const AddImageToAccountFromURL_constructor1 As String = "images{0}{1}"
    Private Const UpPic_optional_constructor1 As String = ""

    Public Sub New()
    End Sub

    Public Sub New(ApiKey As String, Optional AuthToken As String = Nothing, Optional proxi As ProxyConfig = Nothing)
        Me.ApiKey = ApiKey
        Me.AuthToken = AuthToken
        If proxi IsNot Nothing Then Me.proxi = proxi
    End Sub

    ' The proxy settings, under the names the calls in HClient.vb and HClient.2.vb use.
    Private ReadOnly Property S As ProxyConfig
        Get
            Return proxi
        End Get
    End Property

    Private ReadOnly Property J As ProxyConfig
        Get
            Return proxi
        End Get
    End Property

    ''' <summary>How UploadLocal reads the image: from a local file or from a stream.</summary>
    Public Enum SentType
        File
        Stream
    End Enum

    ''' <summary>The image UploadLocal sends and where it goes.</summary>
    Public Class UploadImageConfig
        ''' <summary>The local file (SentType.File).</summary>
        Public Property ImagePath As String
        ''' <summary>The image's content (SentType.Stream).</summary>
        Public Property ImageStream As Stream
        ''' <summary>The file name the service gets; by default the local file's name.</summary>
        Public Property ImageName As String
        ''' <summary>The album (id or title) the image goes into, or Nothing.</summary>
        Public Property Album As String
        Public Property Tags As List(Of String)
        Public Property PublicImage As Boolean = True
    End Class

    ''' <summary>
    ''' Sends one call: the auth token goes in the query string with the other parameters, the API key in a
    ''' header; a success reply is parsed into T (with JSON set), an error reply throws the service's error.
    ''' </summary>
    Private Async Function SendRequest(Of T)(method As HttpMethod, path As String, parameters As Dictionary(Of String, String),
                                            Optional content As HttpContent = Nothing,
                                            Optional ReportCls As IProgress(Of ReportStatus) = Nothing,
                                            Optional _proxi As ProxyConfig = Nothing,
                                            Optional token As CancellationToken = Nothing) As Task(Of T)
        Dim p = If(_proxi, proxi)
        Dim handler As New HttpClientHandler
        If p IsNot Nothing AndAlso p.SetProxi Then
            handler.Proxy = New WebProxy(String.Format(S_PROXI, p.ProxiIP, p.ProxiPort))
            handler.UseProxy = p.SetProxi
        End If
        Dim progressHandler = New ProgressMessageHandler(handler)
        If ReportCls IsNot Nothing Then
            AddHandler progressHandler.HttpSendProgress, Sub(sender, e)
                                                             ReportCls.Report(New ReportStatus With {
                                                                              .ProgressPercentage = e.ProgressPercentage,
                                                                              .BytesTransferred = e.BytesTransferred,
                                                                              .TotalBytes = If(e.TotalBytes, 0),
                                                                              .TextStatus = "Uploading...",
                                                                              .Finished = False})
                                                         End Sub
        End If
        Dim dic = New Dictionary(Of String, String) From {{"auth_token", AuthToken}}
        For Each pair In parameters
            dic(pair.Key) = pair.Value
        Next
        Using http_client As New HttpClient(progressHandler)
            Dim request_path As New HttpRequestMessage()
            request_path.RequestUri = New Uri(APIbase & path & IMSutilities.AsQueryString(dic))
            request_path.Headers.Add(ApiKeyHeader, ApiKey)
            request_path.Method = method
            request_path.Content = content
            Using Response As HttpResponseMessage = Await http_client.SendAsync(request_path, HttpCompletionOption.ResponseContentRead, token).ConfigureAwait(False)
                Dim responseString = Await Response.Content.ReadAsStringAsync()
                If Response.IsSuccessStatusCode = True Then
                    Dim res As Object = JsonConvert.DeserializeObject(Of T)(responseString)
                    res.JSON = JToken.Parse(responseString)
                    Return CType(res, T)
                Else
                    Dim error_result = JsonConvert.DeserializeObject(Of ImageshackSDK.JSON.JSON_error)(responseString)
                    Throw ExceptionCls.CreateException(error_result.error.error_message, CStr(error_result.error.error_code))
                End If
            End Using
        End Using
    End Function

End Class
