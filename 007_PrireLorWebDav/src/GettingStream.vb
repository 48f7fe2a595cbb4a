' Downloads a URL with an HTTP GET and returns the response body as a stream, optionally through a
' proxy and with progress reporting. With no proxy, HttpClientFactory builds the client around a
' ProgressMessageHandler. With a proxy, that handler wraps an HttpClientHandler whose WebProxy is
' built from the configured IP and port. Both branches forward receive progress to the caller as
' ReportStatus values, apply the timeout in seconds and the cancellation token, and reject
' non-success status codes. On failure the response and clients are disposed before rethrowing. On
' success they stay open, because the returned stream reads from the live response.
Imports System.IO
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Net.Http.Handlers

Partial Public Class GettingStream

    ''' <summary>
    ''' Downloads the resource with the specified URI as a memory stream.
    ''' </summary>
    ''' <param name="FileUrl">The URI from which to download data.</param>
    ''' <param name="_proxi">The proxy configuration.</param>
    ''' <param name="TimeOut">Timespan for time out period</param>
    ''' <param name="token">Cancellation token</param>
    Shared Async Function DownloadFileAsStream(FileUrl As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional ByVal TimeOut As Integer = 60, Optional token As Threading.CancellationToken = Nothing) As Task(Of IO.Stream)

        ' Only one handler and client pair is created per call, so the cleanup code disposes
        ' whichever pair is not Nothing.
        Dim msgHandler As Net.Http.Handlers.ProgressMessageHandler = Nothing
        Dim msgClient As Net.Http.HttpClient = Nothing

        Dim msgHandler_Proxy As Net.Http.Handlers.ProgressMessageHandler = Nothing
        Dim msgClient_Proxy As Net.Http.HttpClient = Nothing

        ' Assigned in both branches before the single Return, so the compiler sees a value on
        ' every success path.
        Dim fileStream As Stream
        Dim _response As HttpResponseMessage = Nothing

        Try

            If _proxi Is Nothing Then

                msgHandler = New ProgressMessageHandler()
                msgClient = Net.Http.HttpClientFactory.Create(msgHandler)
                msgClient.Timeout = TimeSpan.FromSeconds(TimeOut)

                If Not ReportCls Is Nothing Then
                    AddHandler msgHandler.HttpReceiveProgress, Sub(sender, e)
                                                                   ' TotalBytes is Nothing when the server sends no
                                                                   ' content length and is then reported as 0.
                                                                   ' ReportStatus holds strings, so the numbers are
                                                                   ' converted on assignment; for example, 512 of 2048
                                                                   ' bytes gives a percentage of 25.
                                                                   ReportCls.Report(New ReportStatus() With {.ProgressPercentage = e.ProgressPercentage, .BytesTransferred = e.BytesTransferred, .TotalBytes = If(e.TotalBytes, 0)})
                                                               End Sub
                End If

                _response = Await msgClient.GetAsync(FileUrl, token).ConfigureAwait(True)
                ' Any 4xx or 5xx status throws here, before the body is read, and the general
                ' Catch handles it.
                _response.EnsureSuccessStatusCode()

                fileStream = Await _response.Content.ReadAsStreamAsync().ConfigureAwait(True)

            Else

                ' The proxy address is composed as "host:port" text, and no credentials are set on
                ' the proxy.
                msgHandler_Proxy = New ProgressMessageHandler(New HttpClientHandler With {.Proxy = New Net.WebProxy($"{_proxi.ProxiIP}:{_proxi.ProxiPort}")})
                msgClient_Proxy = New Net.Http.HttpClient(msgHandler_Proxy)
                msgClient_Proxy.Timeout = TimeSpan.FromSeconds(TimeOut)

                If Not ReportCls Is Nothing Then
                    AddHandler msgHandler_Proxy.HttpReceiveProgress, Sub(sender, e)
                                                                         ReportCls.Report(New ReportStatus() With {.ProgressPercentage = e.ProgressPercentage, .BytesTransferred = e.BytesTransferred, .TotalBytes = If(e.TotalBytes, 0)})
                                                                     End Sub
                End If

                _response = Await msgClient_Proxy.GetAsync(FileUrl, token).ConfigureAwait(True)
                _response.EnsureSuccessStatusCode()

                fileStream = Await _response.Content.ReadAsStreamAsync().ConfigureAwait(True)

            End If

            '//OK
            Return fileStream

        Catch ex As Threading.Tasks.TaskCanceledException
            ' HttpClient signals both an elapsed Timeout and a cancelled token with
            ' TaskCanceledException, so both cases arrive here.
            If Not _response Is Nothing Then _response.Dispose()
            If Not msgClient Is Nothing Then msgClient.Dispose()
            If Not msgClient_Proxy Is Nothing Then msgClient_Proxy.Dispose()


            Throw New Exception("Time out. The server has not responded within a given time period.")

        Catch ex As Exception
            If Not _response Is Nothing Then _response.Dispose()
            If Not msgClient Is Nothing Then msgClient.Dispose()
            If Not msgClient_Proxy Is Nothing Then msgClient_Proxy.Dispose()

            Throw ex
        End Try

    End Function

End Class
