Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Handlers
Imports System.Threading
Imports GettSDK.JSON
Imports Newtonsoft.Json

''' <summary>
''' The requests of one GClient. Get adds the client's access token to the URL; Put asks the client
''' for an upload URL, then sends the file there. A reply other than 200/201 is read as the service's
''' JSON_Error and thrown as a GettException.
''' </summary>
Friend Class HTTPMethods
    Private ReadOnly Client As GClient

    Public Sub New(client As GClient)
        Me.Client = client
    End Sub

    Private Function WithToken(URL As String) As String
        Return URL & If(URL.Contains("?"), "&", "?") & "accesstoken=" & Uri.EscapeDataString(If(Client.AccessToken, ""))
    End Function

    Private Shared Async Function ReadReply(Of T)(response As HttpResponseMessage) As Task(Of T)
        Dim JSONString As String = Await response.Content.ReadAsStringAsync()
        Select Case response.StatusCode
            Case HttpStatusCode.OK, HttpStatusCode.Created
                Return JsonConvert.DeserializeObject(Of T)(JSONString)
            Case Else
                Dim err As JSON_Error = JsonConvert.DeserializeObject(Of JSON_Error)(JSONString)
                Throw ExceptionCls.CreateException(err._ErrorMessage, CInt(response.StatusCode).ToString)
        End Select
    End Function

    Public Async Function [Get](Of T)(URL As String) As Task(Of T)
        Using client As New HttpClient
            Using response = Await client.GetAsync(WithToken(URL))
                Return Await ReadReply(Of T)(response)
            End Using
        End Using
    End Function

    Public Async Function Post(Of TIn, TOut)(Data As TIn, URL As String) As Task(Of TOut)
        Using client As New HttpClient
            Dim content As New StringContent(JsonConvert.SerializeObject(Data), Text.Encoding.UTF8, "application/json")
            Using response = Await client.PostAsync(URL, content)
                Return Await ReadReply(Of TOut)(response)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' FilePath: FileToUpload is the folder and fileName the file in it. Stream: a Stream. BytesArry:
    ''' a Byte(). Progress is reported while the body is sent.
    ''' </summary>
    Public Async Function Put(Of T)(FileToUpload As Object, UploadType As GClient.UploadTypes, fileName As String,
                                   Optional ReportCls As IProgress(Of ReportStatus) = Nothing,
                                   Optional token As CancellationToken = Nothing) As Task(Of T)
        Dim uploadUrl As JSON_GetUploadUrl = Await Client.GET_GetUploadUrl(fileName)
        Dim content As HttpContent
        Select Case UploadType
            Case GClient.UploadTypes.FilePath
                content = New StreamContent(File.OpenRead(Path.Combine(CStr(FileToUpload), fileName)))
            Case GClient.UploadTypes.Stream
                content = New StreamContent(DirectCast(FileToUpload, Stream))
            Case Else
                content = New ByteArrayContent(DirectCast(FileToUpload, Byte()))
        End Select
        Dim progress As New ProgressMessageHandler(New HttpClientHandler)
        If ReportCls IsNot Nothing Then
            AddHandler progress.HttpSendProgress, Sub(sender, e)
                                                      ReportCls.Report(New ReportStatus With {.ProgressPercentage = e.ProgressPercentage.ToString,
                                                                                              .BytesTransferred = e.BytesTransferred.ToString,
                                                                                              .TotalBytes = If(e.TotalBytes, 0).ToString,
                                                                                              .TextStatus = "Uploading...",
                                                                                              .Finished = False})
                                                  End Sub
        End If
        Using client As New HttpClient(progress)
            Using content
                Using response = Await client.PutAsync(uploadUrl.upload.puturl, content, token)
                    Dim res = Await ReadReply(Of T)(response)
                    If ReportCls IsNot Nothing Then ReportCls.Report(New ReportStatus With {.ProgressPercentage = "100", .TextStatus = "Uploaded", .Finished = True})
                    Return res
                End Using
            End Using
        End Using
    End Function
End Class
