Imports System.Net.Http
Imports System.Threading

Partial Public Class GClient

    ''' <summary>
    ''' True when an access token is set.
    ''' </summary>
    Public ReadOnly Property IsAuthenticated As Boolean
        Get
            Return Not String.IsNullOrEmpty(AccessToken)
        End Get
    End Property

    ''' <summary>
    ''' What the HTML screen's import calls: saves the file picked from the share list into
    ''' FolderPath under its name, from its getUrl. ReportCls is called on the caller's context.
    ''' True when the file was saved.
    ''' </summary>
    Public Async Function DownloadFileToFolder(TheFile As bll.models.File, FolderPath As String, Optional ReportCls As Action(Of ReportStatus) = Nothing, Optional token As CancellationToken = Nothing) As Task(Of Boolean)
        If TheFile Is Nothing OrElse String.IsNullOrEmpty(TheFile.Url) Then Throw ExceptionCls.CreateException("No file given", "400")
        If String.IsNullOrEmpty(FolderPath) OrElse Not IO.Directory.Exists(FolderPath) Then Throw ExceptionCls.CreateException("Folder not found: " & FolderPath, "404")
        Dim Progress As IProgress(Of ReportStatus) = If(ReportCls Is Nothing, Nothing, New Progress(Of ReportStatus)(ReportCls))
        Using DoWebRequest As New HttpClient()
            Using Fun As HttpResponseMessage = Await DoWebRequest.GetAsync(TheFile.Url, token)
                If Not Fun.IsSuccessStatusCode Then Throw ExceptionCls.CreateException(Await Fun.Content.ReadAsStringAsync(), CInt(Fun.StatusCode).ToString())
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
    ''' A file picked from the share list, as the import dialog hands it to GClient.DownloadFileToFolder.
    ''' </summary>
    Public Class File
        Public Property FileID As String
        ''' <summary>
        ''' The file's getUrl.
        ''' </summary>
        Public Property Url As String
        Public Property Name As String
    End Class
End Namespace
