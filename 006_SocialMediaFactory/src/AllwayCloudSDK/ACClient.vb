Imports System.Net.Http
Imports System.Threading
Imports Newtonsoft.Json

Namespace Global.AllwayCloudSDK

    Public Class ReportStatus
        Property ProgressPercentage As String
        Property BytesTransferred As String
        Property TotalBytes As String
        Property TextStatus As String
        Property Finished As Boolean
    End Class

    Namespace JSON
        ''' <summary>
        ''' The reply of an upload: the stored file, or the error of a refused one.
        ''' </summary>
        Public Class JSON_Upload
            Public Property id As String
            Public Property name As String
            Public Property size As Long
            Public Property link As String
            Public Property [error] As String
            Public Property message As String
        End Class
    End Namespace

    ''' <summary>
    ''' The AllwayCloud client the program's export creates with the stored access token.
    ''' </summary>
    Public Class ACClient
        Private Const API_UPLOAD_URI As String = "https://api.allwaycloud.com/v1/files"

        Public Property AccessToken As String

        Public Sub New(Token As String)
            AccessToken = Token
        End Sub

        ''' <summary>
        ''' Uploads the stream as FileName into the account's root folder. True when the service
        ''' answered with the stored file's link.
        ''' </summary>
        Public Async Function Upload2Me(StreamToUpload As IO.Stream, FileName As String, ReportCls As IProgress(Of ReportStatus), token As CancellationToken) As Task(Of Boolean)
            Dim data As Byte()
            Using ms As New IO.MemoryStream()
                Await StreamToUpload.CopyToAsync(ms)
                data = ms.ToArray()
            End Using
            ReportCls?.Report(New ReportStatus With {.ProgressPercentage = "0", .BytesTransferred = "0", .TotalBytes = CStr(data.Length), .TextStatus = "Uploading " & FileName & "..."})
            Using client As New HttpClient()
                Using request As New HttpRequestMessage(HttpMethod.Post, API_UPLOAD_URI & "?name=" & Uri.EscapeDataString(FileName))
                    request.Headers.Authorization = New Headers.AuthenticationHeaderValue("Bearer", If(AccessToken, String.Empty))
                    request.Content = New ByteArrayContent(data)
                    request.Content.Headers.ContentType = New Headers.MediaTypeHeaderValue("application/octet-stream")
                    Using response As HttpResponseMessage = Await client.SendAsync(request, token)
                        Dim result As JSON.JSON_Upload = JsonConvert.DeserializeObject(Of JSON.JSON_Upload)(Await response.Content.ReadAsStringAsync())
                        If response.IsSuccessStatusCode AndAlso result IsNot Nothing AndAlso Not String.IsNullOrEmpty(result.link) Then
                            ReportCls?.Report(New ReportStatus With {.ProgressPercentage = "100", .BytesTransferred = CStr(data.Length), .TotalBytes = CStr(data.Length), .TextStatus = result.link, .Finished = True})
                            Return True
                        End If
                        ReportCls?.Report(New ReportStatus With {.ProgressPercentage = "0", .BytesTransferred = "0", .TotalBytes = CStr(data.Length), .TextStatus = If(result?.message, response.ReasonPhrase), .Finished = True})
                        Return False
                    End Using
                End Using
            End Using
        End Function
    End Class

End Namespace
