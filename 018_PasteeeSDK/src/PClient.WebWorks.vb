Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports System.Net.Http.Headers
Imports System.Text
Imports System.Threading
Imports Newtonsoft.Json
Imports PasteeeSDK.JSON

Partial Public Class PClient

    Private Const APIbase As String = "https://API.Paste.ee/v1/"

    ''' <summary>
    ''' One request to the service at a time: the operation name is the path under APIbase (or a
    ''' full address), the token goes in the X-Auth-Token header and the reply is read as JSON with
    ''' the formatter given.
    ''' </summary>
    Private Class WebWorks
        Implements IDisposable

        Public Class ResponseBody(Of T)
            Public Property IsSuccessStatusCode As Boolean
            Public Property StatusCode As HttpStatusCode
            Public Property Body As T

            ''' <summary>Where the caller keeps only the reply, the body is taken.</summary>
            Public Shared Widening Operator CType(r As ResponseBody(Of T)) As T
                Return If(r Is Nothing, Nothing, r.Body)
            End Operator
        End Class

        Private ReadOnly _formatter As MediaTypeFormatter
        Private _operation As String
        Private _token As String
        Private _method As HttpMethod
        Private _timeOut As Integer = 100
        Private _proxy As IWebProxy
        Private _contentString As String
        Private _content As HttpContent
        Private _separately As HttpContent

        Public Sub New(formatter As MediaTypeFormatter)
            _formatter = formatter
        End Sub

        Public Sub SetOperationName(name As String)
            _operation = name
        End Sub

        Public Sub SetOAuth2(token As String)
            _token = token
        End Sub

        Public Sub SetContentHttpPost()
            _method = HttpMethod.Post
        End Sub

        Public Sub SetContentTimeOut(seconds As Integer)
            _timeOut = seconds
        End Sub

        Public Sub SetProxy(ip As String, port As String)
            _proxy = New WebProxy(ip, CInt(port))
        End Sub

        ''' <summary>The text goes as it is, in the encoding given, not form-encoded.</summary>
        Public Sub SetContentStringDontEncode(text As String, enc As Encoding)
            _contentString = text
            _content = New StringContent(text, enc, "text/plain")
        End Sub

        Public Sub SetContentPostRawStream(content As HttpContent)
            _content = content
        End Sub

        ''' <summary>
        ''' The last request of an upload: the secret and nonce the share location answered, with one
        ''' hash entry per hash; a text goes inside the entries, a file's parts go beside them.
        ''' </summary>
        Public Sub SetContentPostRawStream_separately(Secret As String, Nonce As String, Type As String, Optional content As HttpContent = Nothing, Optional Hashes As List(Of String) = Nothing)
            Dim parts As New Multiparts With {.Secret = Secret, .Nonce = Nonce, .Hashes = New List(Of Sub_Hashes)}
            For Each h In If(Hashes, New List(Of String))
                parts.Hashes.Add(New Sub_Hashes With {.Type = Type, .Hash = h, .Content = If(content Is Nothing, _contentString, Nothing)})
            Next
            Dim text = JsonConvert.SerializeObject(parts)
            If content Is Nothing Then
                _separately = New StringContent(text, Encoding.UTF8, "application/json")
            Else
                Dim multi As New MultipartFormDataContent
                multi.Add(New StringContent(text, Encoding.UTF8, "application/json"), "share")
                For Each part In DirectCast(content, MultipartContent)
                    multi.Add(part)
                Next
                _separately = multi
            End If
        End Sub

        ''' <summary>Sends the content set with SetContentStringDontEncode or SetContentPostRawStream.</summary>
        Public Function GetHttpResponseBodyAsyncContent(Of T)(Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional token As CancellationToken = Nothing) As Task(Of ResponseBody(Of T))
            Return SendAsync(Of T)(_content, ReportCls, token)
        End Function

        ''' <summary>Sends the content set with SetContentPostRawStream_separately, or none.</summary>
        Public Function GetHttpResponseBodyAsync(Of T)(Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional token As CancellationToken = Nothing) As Task(Of ResponseBody(Of T))
            Return SendAsync(Of T)(_separately, ReportCls, token)
        End Function

        Private Async Function SendAsync(Of T)(content As HttpContent, ReportCls As IProgress(Of ReportStatus), token As CancellationToken) As Task(Of ResponseBody(Of T))
            Dim handler As New HttpClientHandler
            If _proxy IsNot Nothing Then
                handler.Proxy = _proxy
                handler.UseProxy = True
            End If
            Using client As New HttpClient(handler)
                client.Timeout = TimeSpan.FromSeconds(_timeOut)
                If _token IsNot Nothing Then client.DefaultRequestHeaders.Add("X-Auth-Token", _token)
                Dim req As New HttpRequestMessage With {
                    .RequestUri = New Uri(If(_operation.StartsWith("http", StringComparison.OrdinalIgnoreCase), _operation, APIbase & _operation)),
                    .Method = If(_method, If(content Is Nothing, HttpMethod.Get, HttpMethod.Post))}
                Dim total As Long = 0
                If content IsNot Nothing Then
                    ' A copy is sent, so the same content can go again in a later request.
                    Dim bytes = Await content.ReadAsByteArrayAsync().ConfigureAwait(False)
                    total = bytes.LongLength
                    req.Content = New ByteArrayContent(bytes)
                    For Each hd In content.Headers
                        If Not hd.Key.Equals("Content-Length", StringComparison.OrdinalIgnoreCase) Then req.Content.Headers.TryAddWithoutValidation(hd.Key, hd.Value)
                    Next
                End If
                Using response = Await client.SendAsync(req, HttpCompletionOption.ResponseContentRead, token).ConfigureAwait(False)
                    Dim text = Await response.Content.ReadAsStringAsync().ConfigureAwait(False)
                    Dim result As New ResponseBody(Of T) With {.IsSuccessStatusCode = response.IsSuccessStatusCode, .StatusCode = response.StatusCode}
                    Try
                        Dim json = TryCast(_formatter, JsonMediaTypeFormatter)
                        result.Body = If(json Is Nothing, JsonConvert.DeserializeObject(Of T)(text), JsonConvert.DeserializeObject(Of T)(text, json.SerializerSettings))
                    Catch ex As JsonException
                        result.IsSuccessStatusCode = False
                    End Try
                    Dim layout = TryCast(result.Body, JSON_GenericError)
                    If layout IsNot Nothing Then
                        layout.success = result.IsSuccessStatusCode
                        layout.JSON = Newtonsoft.Json.Linq.JToken.Parse(text)
                    End If
                    ReportCls?.Report(New ReportStatus With {.BytesTransferred = CStr(total), .TotalBytes = CStr(total), .ProgressPercentage = "100", .TextStatus = CStr(CInt(response.StatusCode)) & " " & _operation, .Finished = True})
                    Return result
                End Using
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            _content?.Dispose()
            _separately?.Dispose()
        End Sub
    End Class

    ''' <summary>Fetches a paste and hands back its sections' text, as a stream or saved to a file.</summary>
    Private Class DownOps

        Public Shared Async Function DownloadPasteAsStream(accessToken As String, PasteID As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional TimeOut As Integer = 60, Optional token As CancellationToken = Nothing) As Task(Of Stream)
            Dim handler As New HttpClientHandler
            If _proxi IsNot Nothing AndAlso _proxi.SetProxi Then
                handler.Proxy = New WebProxy(_proxi.ProxiIP, CInt(_proxi.ProxiPort))
                handler.UseProxy = True
            End If
            Using client As New HttpClient(handler)
                client.Timeout = TimeSpan.FromSeconds(TimeOut)
                client.DefaultRequestHeaders.Add("X-Auth-Token", accessToken)
                Using response = Await client.GetAsync(APIbase & "pastes/" & PasteID, token).ConfigureAwait(False)
                    Dim text = Await response.Content.ReadAsStringAsync().ConfigureAwait(False)
                    Dim paste = JsonConvert.DeserializeObject(Of JSON_GetPaste)(text)
                    If Not response.IsSuccessStatusCode OrElse paste Is Nothing OrElse paste.paste Is Nothing Then
                        Throw ExceptionCls.CreateException(paste?.ErrorMessage, CStr(CInt(response.StatusCode)))
                    End If
                    Dim bytes = Encoding.UTF8.GetBytes(String.Concat(paste.paste.sections.Select(Function(s) s.contents)))
                    ReportCls?.Report(New ReportStatus With {.BytesTransferred = CStr(bytes.Length), .TotalBytes = CStr(bytes.Length), .ProgressPercentage = "100", .TextStatus = "Downloaded", .Finished = True})
                    Return New MemoryStream(bytes)
                End Using
            End Using
        End Function

        Public Shared Async Function DownloadPaste(accessToken As String, PasteID As String, FileSaveDir As String, FileName As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional TimeOut As Integer = 60, Optional token As CancellationToken = Nothing) As Task
            Using s = Await DownloadPasteAsStream(accessToken, PasteID, ReportCls, _proxi, TimeOut, token).ConfigureAwait(False)
                Directory.CreateDirectory(FileSaveDir)
                Using f = File.Create(Path.Combine(FileSaveDir, FileName))
                    Await s.CopyToAsync(f).ConfigureAwait(False)
                End Using
            End Using
        End Function
    End Class
End Class
