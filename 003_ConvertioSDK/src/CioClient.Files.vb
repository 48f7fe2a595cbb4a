Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Handlers
Imports System.Threading
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class CioClient

    ''' <summary>
    ''' Converts an HTML file to PDF: the file's content is sent as Base64 under FileName.
    ''' </summary>
    Public Async Function HTML2PDF(HtmlFilePath As String, FileName As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional token As CancellationToken = Nothing) As Task(Of JSON.JSON_StartaNewConversion) Implements ICioClient.HTML2PDF
        Dim content As String = Convert.ToBase64String(File.ReadAllBytes(HtmlFilePath))
        Return Await StartContentConversion("base64", content, FileName, ReportCls, _proxi, token)
    End Function

    ''' <summary>
    ''' Converts HTML text to PDF: the text is sent as it is under FileName.
    ''' </summary>
    Public Async Function HtmlCode2PDF(HtmlCode As Object, FileName As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional token As CancellationToken = Nothing) As Task(Of JSON.JSON_StartaNewConversion) Implements ICioClient.HtmlCode2PDF
        Return Await StartContentConversion("raw", CStr(HtmlCode), FileName, ReportCls, _proxi, token)
    End Function

    Private Async Function StartContentConversion(input As String, content As String, FileName As String, ReportCls As IProgress(Of ReportStatus), _proxi As ProxyConfig, token As CancellationToken) As Task(Of JSON.JSON_StartaNewConversion)
        If ReportCls IsNot Nothing Then ReportCls.Report(New ReportStatus With {.TextStatus = "Starting conversion...", .Finished = False})
        Using client As New HttpClient(NewHandler(_proxi))
            Dim objConversionOptions As New StartaNewConversion_Options With {.apikey = Me.authToken,
                                                                              .input = input,
                                                                              .file = content,
                                                                              .filename = FileName,
                                                                              .outputformat = outputformatEnum.pdf.ToString}
            Dim requestData = New StringContent(JsonConvert.SerializeObject(objConversionOptions), Text.Encoding.UTF8, "application/json")
            Using response = Await client.PostAsync("https://api.convertio.co/convert", requestData, token).ConfigureAwait(False)
                Dim responseBody As String = Await response.Content.ReadAsStringAsync()
                Dim responseObj = JsonConvert.DeserializeObject(Of JSON.JSON_StartaNewConversion)(responseBody)
                If response.StatusCode = HttpStatusCode.OK Then
                    responseObj.JSON = JToken.Parse(responseBody)
                    If ReportCls IsNot Nothing Then ReportCls.Report(New ReportStatus With {.TextStatus = "Conversion started", .Finished = True})
                    Return responseObj
                Else
                    Throw ExceptionCls.CreateException(responseObj.error, responseObj.code)
                End If
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Downloads FileUrl (e.g. a finished conversion's ImageUrl) to FileSaveDir\FileName.
    ''' </summary>
    Public Async Function DownloadImageFile(FileUrl As String, FileSaveDir As String, FileName As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional token As CancellationToken = Nothing) As Task Implements ICioClient.DownloadImageFile
        Using stream As Stream = Await DownloadFileAsStream(FileUrl, ReportCls, _proxi, token)
            Using fs As New FileStream(Path.Combine(FileSaveDir, FileName), FileMode.Create, FileAccess.Write)
                Await stream.CopyToAsync(fs, 81920, token)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Downloads FileUrl into memory and returns it from its start.
    ''' </summary>
    Public Async Function DownloadFileAsStream(FileUrl As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional token As CancellationToken = Nothing) As Task(Of Stream) Implements ICioClient.DownloadFileAsStream
        Dim progress As New ProgressMessageHandler(NewHandler(_proxi))
        If ReportCls IsNot Nothing Then
            AddHandler progress.HttpReceiveProgress, Sub(sender, e)
                                                         ReportCls.Report(New ReportStatus With {.ProgressPercentage = e.ProgressPercentage.ToString,
                                                                                                 .BytesTransferred = e.BytesTransferred.ToString,
                                                                                                 .TotalBytes = If(e.TotalBytes, 0).ToString,
                                                                                                 .TextStatus = "Downloading...",
                                                                                                 .Finished = False})
                                                     End Sub
        End If
        Using client As New HttpClient(progress)
            Using response = Await client.GetAsync(FileUrl, HttpCompletionOption.ResponseContentRead, token).ConfigureAwait(False)
                If response.StatusCode <> HttpStatusCode.OK Then Throw ExceptionCls.CreateException(response.ReasonPhrase, CInt(response.StatusCode).ToString)
                Dim ms As New MemoryStream(Await response.Content.ReadAsByteArrayAsync())
                If ReportCls IsNot Nothing Then ReportCls.Report(New ReportStatus With {.ProgressPercentage = "100", .BytesTransferred = ms.Length.ToString, .TotalBytes = ms.Length.ToString, .TextStatus = "Downloaded", .Finished = True})
                Return ms
            End Using
        End Using
    End Function

    Private Shared Function NewHandler(_proxi As ProxyConfig) As HttpClientHandler
        Dim handler As New HttpClientHandler
        If _proxi IsNot Nothing AndAlso _proxi.SetProxi Then
            handler.Proxy = New WebProxy(_proxi.ProxiIP, CInt(_proxi.ProxiPort))
            handler.UseProxy = True
        End If
        Return handler
    End Function
End Class
