Imports System.Net.Http
Imports System.Runtime.CompilerServices

Imports ImgurSDK.API_Settings
Imports ImgurSDK.Enumerators

Public Class Upload

    ''' <summary>
    ''' Uploads one image anonymously with the application's client id and answers the service's reply:
    ''' data.link is the image's link when success is True, data.error tells why when it is False (a
    ''' missing or refused client id, or a file that is no image).
    ''' </summary>
    ''' <param name="ImageSource">A file path (UploadType.File) or the image's bytes (UploadType.Byte).</param>
    ''' <param name="ImageName">The file name the image is sent under.</param>
    Public Shared Async Function UploadImage(ImageSource As Object, SourceType As UploadType, ImageName As String, ClientID As String,
                                             Optional Title As String = Nothing, Optional Description As String = Nothing,
                                             Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing,
                                             Optional token As Threading.CancellationToken = Nothing) As Task(Of JSON.JSON_Upload)
        Dim Handler As New HttpClientHandler()
        If _proxi IsNot Nothing AndAlso _proxi.SetProxi Then
            Handler.Proxy = New Net.WebProxy($"{_proxi.ProxiIP}:{_proxi.ProxiPort}")
            Handler.UseProxy = True
        End If
        Dim ProgressHandler As New Handlers.ProgressMessageHandler(Handler)
        If ReportCls IsNot Nothing Then
            AddHandler ProgressHandler.HttpSendProgress, Sub(_sender, e)
                                                             ReportCls.Report(New ReportStatus With {
                                                                              .ProgressPercentage = e.ProgressPercentage,
                                                                              .BytesTransferred = e.BytesTransferred,
                                                                              .TotalBytes = If(e.TotalBytes, 0),
                                                                              .Finished = e.ProgressPercentage = 100})
                                                         End Sub
        End If

        Dim ImageBytes As Byte() = If(SourceType = UploadType.File, IO.File.ReadAllBytes(CStr(ImageSource)), CType(ImageSource, Byte()))

        Using client As New HttpClient(ProgressHandler)
            client.DefaultRequestHeaders.TryAddWithoutValidation("Authorization", ImgurApi.ClientIdScheme & " " & ClientID)
            Using form As New MultipartFormDataContent()
                form.Add(New ByteArrayContent(ImageBytes), "image", ImageName)
                form.Add(New StringContent("file"), "type")
                form.Add(New StringContent(ImageName), "name")
                If Not String.IsNullOrEmpty(Title) Then form.Add(New StringContent(Title), "title")
                If Not String.IsNullOrEmpty(Description) Then form.Add(New StringContent(Description), "description")

                ' An error reply has the same shape as a good one, so it is read whatever the status.
                Using response = Await client.PostAsync(ImgurApi.UploadAddress, form, token).ConfigureAwait(False)
                    Dim text = Await response.Content.ReadAsStringAsync().ConfigureAwait(False)
                    Dim reply = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_Upload)(text)
                    reply.JSON = Newtonsoft.Json.Linq.JToken.Parse(text)
                    Return reply
                End Using
            End Using
        End Using
    End Function

End Class
