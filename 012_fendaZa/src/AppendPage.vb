' Sends content to a web page address with an HTTP PUT that appends it, then turns the JSON reply
' into a JSON_AppendPage. PUT_AppendPage first builds the handler chain. An HttpClientHandler
' carries the optional proxy, and a ProgressMessageHandler wraps it to turn upload progress into
' ReportStatus values for the caller's IProgress. UploadType decides how TheNewContent is cast and
' wrapped as the request body. ProxyConfig and ReportStatus are the option and progress shapes the
' method takes and emits.
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports System.Net.Http.Headers
Imports System.Net.Http.Handlers
Imports System.Threading
Imports System.Text
Imports System.IO
Imports System.Net.Mime.MediaTypeNames
Imports Newtonsoft

Partial Public Class AppendPage
#Disable Warning BC40000 ' Type or member is obsolete
    Shared Async Function PUT_AppendPage(ByVal TheWebPageUrl As String,
                                  ByVal TheNewContent As Object,
                          ByVal UploadType As SentType,
                          ByVal TheAuthorityPassword As String,
                          Optional ByVal ReportCls As IProgress(Of ReportStatus) = Nothing,
                          Optional ByVal _proxi As ProxyConfig = Nothing,
                          Optional ByVal token As CancellationToken = Nothing) As Task(Of JSON.JSON_AppendPage)
#Enable Warning BC40000 ' Type or member is obsolete
        Dim progressHandler As New ProgressMessageHandler()
        ' Raised as the request body is written; each event copies its percentage, byte count and
        ' total into a new ReportStatus.
        AddHandler progressHandler.HttpSendProgress, Function(sender As Object, eventArgs As HttpProgressEventArgs)
                                                         Dim nnRepo As New ReportStatus
                                                         nnRepo.ProgressPercentage = eventArgs.ProgressPercentage
                                                         nnRepo.BytesTransferred = eventArgs.BytesTransferred
                                                         ' TotalBytes is Nothing when the content length is
                                                         ' not known beforehand, and 0 is reported in that
                                                         ' case.
                                                         nnRepo.TotalBytes = If(eventArgs.TotalBytes.HasValue, eventArgs.TotalBytes, 0)
                                                         ' ReportCls is not checked here because these events
                                                         ' only fire when progressHandler is in the client
                                                         ' pipeline, and that happens only when ReportCls is
                                                         ' given.
                                                         ReportCls.Report(nnRepo)
                                                     End Function

        Dim Handler As New HttpClientHandler()
        If _proxi IsNot Nothing AndAlso _proxi.SetProxi = True Then
            ' The address joins the two strings with a colon, so host "proxyhost" and port "8080"
            ' give "proxyhost:8080".
            Handler.Proxy = New Net.WebProxy($"{_proxi.ProxiIP}:{_proxi.ProxiPort}")
            Handler.UseProxy = True
        End If
        ' Events flow through progressHandler and then on to Handler, so the proxy applies whether
        ' or not progress is reported.
        progressHandler.InnerHandler = Handler

        ' The progress handler reports to ReportCls, so it joins the pipeline only when one is given.
        Using DoWebRequest As New HttpClient(If(ReportCls Is Nothing, CType(Handler, HttpMessageHandler), progressHandler))
            ' The password is sent as the raw Authorization value, as PUT_ReplacePage does.
            DoWebRequest.DefaultRequestHeaders.Add("Authorization", TheAuthorityPassword)

            Dim UploadContent As HttpContent
            ' TheNewContent must match UploadType: a path string for file, text for TXT, a Byte
            ' array for Byte, and a Stream for anything else. A mismatch fails in the cast before
            ' any request is sent.
            Select Case UploadType
                Case SentType.file
                    ' The file is opened and streamed as the body rather than read into memory
                    ' first.
                    UploadContent = New StreamContent(File.OpenRead(CStr(TheNewContent)))
                Case SentType.TXT
                    UploadContent = New StringContent(CStr(TheNewContent), Encoding.UTF8)
                Case SentType.Byte
                    UploadContent = New ByteArrayContent(CType(TheNewContent, Byte()))
                Case Else
                    UploadContent = New StreamContent(CType(TheNewContent, Stream))
            End Select

            ' The same PUT as a replace, to the page's address with append=true: the content is added
            ' after the page's current content.
            Using Request As New HttpRequestMessage(HttpMethod.Put, TheWebPageUrl & "?append=true")
                Request.Content = UploadContent
                ' ResponseHeadersRead returns as soon as the headers arrive, and the body is read
                ' afterwards by ReadAsStringAsync.
                Using Fun As HttpResponseMessage = Await DoWebRequest.SendAsync(Request, HttpCompletionOption.ResponseHeadersRead, token).ConfigureAwait(False)
                    ' A non-success status (a wrong password) throws HttpRequestException.
                    Fun.EnsureSuccessStatusCode()
                    Dim GetResult As String = Await Fun.Content.ReadAsStringAsync()
                    Dim CSH_AppendPage = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_AppendPage)(GetResult)
                    ' The same text is parsed a second time so JSON holds every field of the
                    ' reply, including ones the typed class has no property for.
                    CSH_AppendPage.JSON = Newtonsoft.Json.Linq.JToken.Parse(GetResult)
                    Return CSH_AppendPage
                End Using
            End Using
        End Using
    End Function

    Private Shared Function SizeSuffix(value As Double) As String
        Dim defS As String = Nothing
        ' Thresholds are powers of 1024. For example, 1572864 fails the 1073741824 test, passes
        ' 1048576 and is divided twice to 1.5, then formatted with the pattern at offset 1 and
        ' followed by the string at offset 19.
        If value >= 1073741824 Then
            defS = Format(value / 1024 / 1024 / 1024, fendaZa.Const_Enc.GetString(1)) & fendaZa.Const_Enc.GetString(12)
        ElseIf value >= 1048576 Then
            defS = Format(value / 1024 / 1024, fendaZa.Const_Enc.GetString(1)) & fendaZa.Const_Enc.GetString(19)
        ElseIf value >= 1024 Then
            defS = Format(value / 1024, fendaZa.Const_Enc.GetString(1)) & fendaZa.Const_Enc.GetString(26)
        ElseIf value < 1024 Then
            ' Below 1024 the value is truncated by Fix, so 512.7 becomes 512.
            defS = CStr(Fix(value)) & fendaZa.Const_Enc.GetString(33)
        End If
        Return defS
    End Function

    ''' <summary>
    ''' Numeric progress values are held as strings and converted on assignment; PUT_AppendPage
    ''' never sets TextStatus or Finished.
    ''' </summary>
    Public Class ReportStatus

        Public Property ProgressPercentage As String ' استملاك ٪ الخاصة بالملف
        Public Property BytesTransferred As String
        Public Property TotalBytes As String
        Public Property TextStatus As String
        Public Property Finished As Boolean

    End Class

    Public Class ProxyConfig

        Public Property SetProxi As Boolean
        Public Property ProxiIP As String
        ''' <summary>
        ''' The port is a string joined after ProxiIP, and it is used only when SetProxi is True.
        ''' </summary>
        Public Property ProxiPort As String

    End Class

    Public Enum SentType
        file
        TXT
        [Byte]
        Stream
    End Enum

End Class
