Imports System.Text
Imports System.Net.Http
Imports System.Net
Imports System.IO
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json

''' <summary>
''' Each call builds, uses and disposes its own HttpClient, so calls share no connection or header
''' state.
''' </summary>
Public Class ReplacePage
    ''' <summary>
    ''' on SentType You can choose file,stream,Byte and Text
    ''' In the function you just add the relevant path , bytes,texts or stream
    ''' </summary>
    Enum SentType
        file
        TXT
        [Byte]
        ''' <summary>
        ''' Stream is also the fallback, so any value not matched earlier has its content treated as
        ''' a Stream.
        ''' </summary>
        Stream
    End Enum

    ''' <summary>
    ''' PUT_ReplacePage fills only the first three properties, and numbers are stored as strings.
    ''' TextStatus and Finished stay unset.
    ''' </summary>
    Class ReportStatus
        ''' <summary>
        ''' Shows the lenght of the Content I read
        ''' </summary>
        ''' <returns></returns>
        Property ProgressPercentage As String
        Property BytesTransferred As String
        Property TotalBytes As String
        Property TextStatus As String
        Property Finished As Boolean
    End Class

    ''' <summary>
    ''' Used only when SetProxi is True. ProxiIP and ProxiPort are joined as "host:port", e.g. host
    ''' and 8080 give "host:8080".
    ''' </summary>
    Class ProxyConfig
        ''' <summary>
        ''' if you want to connect throw the prxy then set the value as true
        ''' </summary>
        ''' <value></value>
        Property SetProxi As Boolean
        ''' <summary>
        ''' put the proxi Ip
        ''' </summary>
        ''' <value></value>
        Property ProxiIP As String
        ''' <summary>
        ''' put proxi port
        ''' </summary>
        ''' <value></value>
        Property ProxiPort As String
    End Class


    ''' <summary>
    ''' Update A webPage WEITERER Contents via the Api
    ''' </summary>
    ''' <param name="TheWebPageUrl">The page Name</param>
    ''' <param name="TheNewContent">That Should Be Replaced With The previously Contents</param>
    ''' <param name="UploadType">Select The content you want to upload</param>
    ''' <param name="TheAuthorityPassword">The Password Of Your Domain</param>
    ''' <param name="ReportCls">ProgressReport Handlers to Follow the Upload Progress If Doesn't needed Set it to Nothing</param>
    ''' <param name="_proxi">Connect the Application behind the Proxi</param>
    ''' <returns>return the API in Json Format</returns>
    Public Shared Async Function PUT_ReplacePage(
        TheWebPageUrl As String,
        TheNewContent As Object,
        UploadType As SentType,
        TheAuthorityPassword As String,
        Optional ReportCls As IProgress(Of ReportStatus) = Nothing,
        Optional _proxi As ProxyConfig = Nothing,
        Optional token As Threading.CancellationToken = Nothing) As Task(Of JSON.JSON_ReplacePage)


        Dim Handler As HttpClientHandler = New HttpClientHandler()
        ' 1024 * 1024 = 1,048,576 bytes is the most request content this handler will buffer.
        Handler.MaxRequestContentBufferSize = 1024 * 1024L

        ' Without a config or with SetProxi False, the handler keeps its default proxy behaviour.
        If _proxi IsNot Nothing AndAlso _proxi.SetProxi = True Then
            Handler.Proxy = New WebProxy($"{_proxi.ProxiIP}:{_proxi.ProxiPort}")
            Handler.UseProxy = _proxi.SetProxi
        End If

        ' Progress events are raised only for handlers placed in the client's pipeline, so this
        ' wraps Handler even when nobody listens.
        Dim ProgressHandler As Handlers.ProgressMessageHandler = New Handlers.ProgressMessageHandler(Handler)
        If ReportCls IsNot Nothing Then
            ' TotalBytes is Nothing when the content length is unknown and is then reported as 0.
            AddHandler ProgressHandler.HttpSendProgress, Function(_sender, e)
                                                             ReportCls.Report(New ReportStatus() With {
                                                                                  .ProgressPercentage = e.ProgressPercentage,
                                                                                  .BytesTransferred = e.BytesTransferred,
                                                                                  .TotalBytes = If(e.TotalBytes, 0)
                                                                                  })
                                                         End Function
        End If

        ' Disposing the client also disposes ProgressHandler and the inner Handler.
        Using DoWebRequest As HttpClient = New HttpClient(ProgressHandler)
            ' The password is sent as the raw Authorization value, with no scheme prefix.
            DoWebRequest.DefaultRequestHeaders.Add("Authorization", TheAuthorityPassword)

            Dim UploadContent As HttpContent
            ' If TheNewContent does not match UploadType, the conversion fails before any request
            ' is sent.
            Select Case UploadType
                Case SentType.file
                    ' The file stream belongs to this content and is closed when Request is
                    ' disposed.
                    UploadContent = New StreamContent(File.OpenRead(CStr(TheNewContent)))
                Case SentType.TXT
                    UploadContent = New StringContent(CStr(TheNewContent), Encoding.UTF8)
                Case SentType.Byte
                    UploadContent = New ByteArrayContent(CType(TheNewContent, Byte()))
                Case Else
                    ' A caller's stream is read from its current position and is disposed with
                    ' Request, so it cannot be reused afterwards.
                    UploadContent = New StreamContent(CType(TheNewContent, Stream))
            End Select

            Using Request As HttpRequestMessage = New HttpRequestMessage()
                Request.Method = HttpMethod.Put
                ' TheWebPageUrl must be absolute. Uri(String) rejects a relative string.
                Request.RequestUri = New Uri(TheWebPageUrl)
                Request.Content = UploadContent

                ' The call returns once the headers arrive, and the body is read below.
                Using Fun As HttpResponseMessage = Await DoWebRequest.SendAsync(Request, HttpCompletionOption.ResponseHeadersRead, token).ConfigureAwait(False)
                    ' A non-success status throws HttpRequestException, so an error reply's JSON
                    ' body is never returned.
                    Fun.EnsureSuccessStatusCode()

                    Using Response As HttpContent = Fun.Content
                        Dim CSH_ReplacePage As JSON.JSON_ReplacePage 'Get The Output As Json Format
                        Dim GetResult As String = Await Response.ReadAsStringAsync
                        ' An empty or malformed body throws here or on the next line instead of
                        ' returning a result.
                        CSH_ReplacePage = JsonConvert.DeserializeObject(Of JSON.JSON_ReplacePage)(GetResult)
                        ' The reply is parsed twice: once into typed fields, and once raw so keys
                        ' missing from the class stay reachable.
                        CSH_ReplacePage.JSON = JToken.Parse(GetResult)
                        Return CSH_ReplacePage
                    End Using
                End Using
            End Using
        End Using

    End Function


    ''' <summary>
    ''' I transfer The file size from one of the thousands to Standby format
    ''' </summary>
    ''' <param name="size">The file size as type Double</param>
    ''' <returns>It Returns A text from Kilo,megabyte,Terabyte or byte</returns>
    Private Shared Function CType_Size(size As Double) As String
        Dim ReplaceSize As String = Nothing

        ' 1073741824 = 1024 ^ 3. Format uses the current culture's decimal separator.
        If size >= 1073741824 Then
            ReplaceSize = Format((size / 1024 / 1024 / 1024), "0.00") + " GB"
        ElseIf size >= 1048576 Then
            ReplaceSize = Format((size / 1024 / 1024), "0.00") + " MB"
        ElseIf size >= 1024 Then
            ReplaceSize = Format((size / 1024), "0.00") + " KB"
        ElseIf size < 1024 Then
            ReplaceSize = Fix(size) & " Byte"
        End If
        Return ReplaceSize

    End Function


End Class
