Imports System.Net.Http
Imports System.Threading

Namespace Global.AllwayCloudSDK

    Partial Public Class ACClient

        ''' <summary>
        ''' True when an access token is set.
        ''' </summary>
        Public ReadOnly Property IsAuthenticated As Boolean
            Get
                Return Not String.IsNullOrEmpty(AccessToken)
            End Get
        End Property

        ''' <summary>
        ''' What the HTML screen's import calls: saves the file picked from the cloud into
        ''' FolderPath under its name, from its link. ReportCls is called on the caller's context.
        ''' True when the file was saved.
        ''' </summary>
        Public Async Function DownloadFileToFolder(TheFile As AllwayCloudSDK.bll.models.File, FolderPath As String, Optional ReportCls As Action(Of ReportStatus) = Nothing, Optional token As CancellationToken = Nothing) As Task(Of Boolean)
            If TheFile Is Nothing OrElse String.IsNullOrEmpty(TheFile.Url) Then Throw New ArgumentException("No file given")
            If String.IsNullOrEmpty(FolderPath) OrElse Not IO.Directory.Exists(FolderPath) Then Throw New IO.DirectoryNotFoundException("Folder not found: " & FolderPath)
            Dim Progress As IProgress(Of ReportStatus) = If(ReportCls Is Nothing, Nothing, New Progress(Of ReportStatus)(ReportCls))
            Using client As New HttpClient()
                client.DefaultRequestHeaders.Authorization = New Headers.AuthenticationHeaderValue("Bearer", If(AccessToken, String.Empty))
                Using response As HttpResponseMessage = Await client.GetAsync(TheFile.Url, token)
                    If Not response.IsSuccessStatusCode Then Throw New HttpRequestException(response.ReasonPhrase)
                    Dim data = Await response.Content.ReadAsByteArrayAsync()
                    IO.File.WriteAllBytes(IO.Path.Combine(FolderPath, TheFile.Name), data)
                    Progress?.Report(New ReportStatus With {.Finished = True, .ProgressPercentage = "100", .BytesTransferred = CStr(data.Length), .TotalBytes = CStr(data.Length), .TextStatus = "Download completed"})
                    Return True
                End Using
            End Using
        End Function
    End Class

    Partial Public Class ReportStatus
        ''' <summary>
        ''' The name the HTML screen's import reads for BytesTransferred.
        ''' </summary>
        Public ReadOnly Property TransferredBytes As String
            Get
                Return BytesTransferred
            End Get
        End Property
    End Class

    Namespace AllwayCloudSDK.bll.models
        ''' <summary>
        ''' A file of the cloud (as an upload answers it: id, name, link), as the import hands it
        ''' to ACClient.DownloadFileToFolder.
        ''' </summary>
        Public Class File
            Public Property ID As String
            Public Property Name As String
            Public Property Url As String
        End Class
    End Namespace

End Namespace
