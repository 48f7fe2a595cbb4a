Imports System.Net.Http
Imports System.Threading
Imports Newtonsoft.Json

Namespace Global.CalneLinSharingSDK

    Public Class ReportStatus
        Property ProgressPercentage As String
        Property BytesTransferred As String
        Property TotalBytes As String
        Property TextStatus As String
        Property Finished As Boolean
    End Class

    Namespace JSON
        ''' <summary>
        ''' The reply of an upload to either host: the file's page, or the error of a refused one.
        ''' </summary>
        Public Class JSON_Upload
            Public Property id As String
            Public Property name As String
            Public Property href As String
            Public Property [error] As JSON_Error
        End Class

        Public Class JSON_Error
            Public Property code As Integer
            Public Property message As String
        End Class
    End Namespace

    ''' <summary>
    ''' Shares a file on a file host: Hostr with the account's user name and password, RGHost
    ''' without an account.
    ''' </summary>
    Public Class ShortenClient

        Public Enum UploadToSevice
            hostr
            rghost
        End Enum

        Private ReadOnly Username As String
        Private ReadOnly Password As String
        Private ReadOnly Service As UploadToSevice

        Public Sub New(Username As String, Password As String)
            Me.Username = Username
            Me.Password = Password
            Service = UploadToSevice.hostr
        End Sub

        Public Sub New(Optional Username As String = Nothing, Optional Service As UploadToSevice = UploadToSevice.hostr)
            Me.Username = Username
            Me.Service = Service
        End Sub

        Private ReadOnly Property UploadUri As String
            Get
                Return If(Service = UploadToSevice.rghost, "https://rghost.net/files", "https://api.hostr.co/file")
            End Get
        End Property

        ''' <summary>
        ''' Uploads the stream as FileName. True when the host answered with the file's page;
        ''' TextStatus of the last report holds that page or the host's error message.
        ''' </summary>
        Public Async Function Upload2Me(StreamToUpload As IO.Stream, FileName As String, ReportCls As IProgress(Of ReportStatus), token As CancellationToken) As Task(Of Boolean)
            Dim data As Byte()
            Using ms As New IO.MemoryStream()
                Await StreamToUpload.CopyToAsync(ms)
                data = ms.ToArray()
            End Using
            ReportCls?.Report(New ReportStatus With {.ProgressPercentage = "0", .BytesTransferred = "0", .TotalBytes = CStr(data.Length), .TextStatus = "Uploading " & FileName & "..."})
            Using client As New HttpClient()
                Using request As New HttpRequestMessage(HttpMethod.Post, UploadUri)
                    If Service = UploadToSevice.hostr Then
                        request.Headers.Authorization = New Headers.AuthenticationHeaderValue("Basic", Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(Username & ":" & Password)))
                    End If
                    Dim content As New MultipartFormDataContent()
                    Dim file As New ByteArrayContent(data)
                    file.Headers.ContentType = New Headers.MediaTypeHeaderValue("application/octet-stream")
                    content.Add(file, "file", FileName)
                    request.Content = content
                    Using response As HttpResponseMessage = Await client.SendAsync(request, token)
                        Dim result As JSON.JSON_Upload = JsonConvert.DeserializeObject(Of JSON.JSON_Upload)(Await response.Content.ReadAsStringAsync())
                        If response.IsSuccessStatusCode AndAlso result IsNot Nothing AndAlso Not String.IsNullOrEmpty(result.href) Then
                            ReportCls?.Report(New ReportStatus With {.ProgressPercentage = "100", .BytesTransferred = CStr(data.Length), .TotalBytes = CStr(data.Length), .TextStatus = result.href, .Finished = True})
                            Return True
                        End If
                        ReportCls?.Report(New ReportStatus With {.ProgressPercentage = "0", .BytesTransferred = "0", .TotalBytes = CStr(data.Length), .TextStatus = If(result?.error?.message, response.ReasonPhrase), .Finished = True})
                        Return False
                    End Using
                End Using
            End Using
        End Function
    End Class

End Namespace
