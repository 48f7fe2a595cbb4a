Imports System.IO
Imports System.Net.Http
Imports System.Net.Http.Handlers
Imports System.Threading

''' <summary>
''' The GET and PUT transfers of WClient, with the client's Basic credentials, progress events
''' and an optional proxy. A failing status throws the server's reason and status number.
''' </summary>
Public Class DataDownloadUpload

    Private Shared Function NewClient(Progress As EventHandler(Of HttpProgressEventArgs), Upload As Boolean, _proxi As ProxyConfig, TimeOut As Integer) As HttpClient
        Dim inner As New HttpClientHandler()
        If _proxi IsNot Nothing AndAlso _proxi.SetProxi Then
            inner.Proxy = New Net.WebProxy($"{_proxi.ProxiIP}:{_proxi.ProxiPort}")
            inner.UseProxy = True
        End If
        Dim handler As New ProgressMessageHandler(inner)
        If Progress IsNot Nothing Then
            If Upload Then
                AddHandler handler.HttpSendProgress, Progress
            Else
                AddHandler handler.HttpReceiveProgress, Progress
            End If
        End If
        Dim client As New HttpClient(handler) With {.Timeout = TimeSpan.FromSeconds(TimeOut)}
        client.DefaultRequestHeaders.Authorization = New Headers.AuthenticationHeaderValue("Basic", WClient.authToken)
        Return client
    End Function

    Private Shared Sub Check(response As HttpResponseMessage)
        If Not response.IsSuccessStatusCode Then
            Throw ExceptionCls.CreateException(response.ReasonPhrase, CStr(CInt(response.StatusCode)))
        End If
    End Sub

    ''' <summary>
    ''' The file at the address, read into memory; the caller owns the stream.
    ''' </summary>
    Public Shared Async Function GetStreamAsync(FileUrl As String, Progress As EventHandler(Of HttpProgressEventArgs), _proxi As ProxyConfig, TimeOut As Integer, token As CancellationToken) As Task(Of Stream)
        Using client = NewClient(Progress, False, _proxi, TimeOut)
            Using response = Await client.GetAsync(FileUrl, token).ConfigureAwait(False)
                Check(response)
                Return New MemoryStream(Await response.Content.ReadAsByteArrayAsync().ConfigureAwait(False))
            End Using
        End Using
    End Function

    Public Shared Async Function GetStringAsync(FileUrl As String, Progress As EventHandler(Of HttpProgressEventArgs), _proxi As ProxyConfig, TimeOut As Integer, token As CancellationToken) As Task(Of String)
        Using client = NewClient(Progress, False, _proxi, TimeOut)
            Using response = Await client.GetAsync(FileUrl, token).ConfigureAwait(False)
                Check(response)
                Return Await response.Content.ReadAsStringAsync().ConfigureAwait(False)
            End Using
        End Using
    End Function

    Private Shared Async Function PutAsync(FolderUrl As String, FileName As String, Content As HttpContent, Progress As EventHandler(Of HttpProgressEventArgs), _proxi As ProxyConfig, token As CancellationToken) As Task
        Using client = NewClient(Progress, True, _proxi, 600)
            Using response = Await client.PutAsync(FolderUrl.TrimEnd("/"c) & "/" & Uri.EscapeDataString(FileName), Content, token).ConfigureAwait(False)
                Check(response)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Puts the file at the local path into the folder as FileName.
    ''' </summary>
    Public Shared Async Function PutfileAsync(FolderUrl As String, FilePath As String, FileName As String, Progress As EventHandler(Of HttpProgressEventArgs), _proxi As ProxyConfig, token As CancellationToken) As Task
        Using data = File.OpenRead(FilePath)
            Await PutAsync(FolderUrl, FileName, New StreamContent(data), Progress, _proxi, token)
        End Using
    End Function

    Public Shared Async Function PutStreamAsync(FolderUrl As String, Data As Stream, FileName As String, Progress As EventHandler(Of HttpProgressEventArgs), _proxi As ProxyConfig, token As CancellationToken) As Task
        Await PutAsync(FolderUrl, FileName, New StreamContent(Data), Progress, _proxi, token)
    End Function

    Public Shared Async Function PutStringAsync(FolderUrl As String, Text As String, FileName As String, Progress As EventHandler(Of HttpProgressEventArgs), _proxi As ProxyConfig, token As CancellationToken) As Task
        Await PutAsync(FolderUrl, FileName, New StringContent(Text, System.Text.Encoding.UTF8), Progress, _proxi, token)
    End Function

End Class
