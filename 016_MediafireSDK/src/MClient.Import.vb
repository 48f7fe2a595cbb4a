Imports System.Net.Http
Imports System.Threading

Partial Public Class MClient

    ''' <summary>
    ''' True when a session token is set.
    ''' </summary>
    Public ReadOnly Property IsAuthenticated As Boolean
        Get
            Return Not String.IsNullOrEmpty(authToken)
        End Get
    End Property

    ''' <summary>
    ''' What the HTML screen's import calls: saves the file picked from the cloud into FolderPath
    ''' under its name, from the direct link GetFileLinks answers. ReportCls is called on the
    ''' caller's context. True when the file was saved.
    ''' </summary>
    Public Async Function DownloadFileToFolder(TheFile As bll.models.File, FolderPath As String, Optional ReportCls As Action(Of ReportStatus) = Nothing, Optional token As CancellationToken = Nothing) As Task(Of Boolean)
        If TheFile Is Nothing OrElse String.IsNullOrEmpty(TheFile.FileID) Then Throw New MediafireException("No file given", "400")
        If String.IsNullOrEmpty(FolderPath) OrElse Not IO.Directory.Exists(FolderPath) Then Throw New MediafireException("Folder not found: " & FolderPath, "404")
        Dim Progress As IProgress(Of ReportStatus) = If(ReportCls Is Nothing, Nothing, New Progress(Of ReportStatus)(ReportCls))
        Dim Links As JSON.JSON_GetFileLinks = Await GetFileLinks(TheFile.FileID)
        If Links?.response?.links Is Nothing OrElse Links.response.links.Count = 0 Then Throw New MediafireException(If(Links?.response?._ErrorMessage, "No link for " & TheFile.Name), CStr(If(Links?.response?._ErrorCode, 0)))
        Using DoWebRequest As New HttpClient()
            Using Fun As HttpResponseMessage = Await DoWebRequest.GetAsync(Links.response.links(0).direct_download, token)
                If Not Fun.IsSuccessStatusCode Then Throw New MediafireException(Fun.ReasonPhrase, CInt(Fun.StatusCode).ToString())
                Dim Data = Await Fun.Content.ReadAsByteArrayAsync()
                IO.File.WriteAllBytes(IO.Path.Combine(FolderPath, TheFile.Name), Data)
                If Progress IsNot Nothing Then Progress.Report(New ReportStatus With {.Finished = True, .ProgressPercentage = "100", .BytesTransferred = CStr(Data.Length), .TotalBytes = CStr(Data.Length), .TextStatus = "Download completed"})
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

Namespace bll.models
    ''' <summary>
    ''' A file picked from the cloud, as the import dialog hands it to MClient.DownloadFileToFolder.
    ''' </summary>
    Public Class File
        ''' <summary>
        ''' The file's quickkey.
        ''' </summary>
        Public Property FileID As String
        Public Property Name As String
    End Class
End Namespace
