Imports System.Threading

Partial Public Class DClient

    ''' <summary>
    ''' True when an access token is set.
    ''' </summary>
    Public ReadOnly Property IsAuthenticated As Boolean
        Get
            Return Not String.IsNullOrEmpty(_AccessToken)
        End Get
    End Property

    ''' <summary>
    ''' What the HTML screen's import calls: saves the Dropbox file at FilePath into the local
    ''' FolderPath under its name, through File.Download. ReportCls is called on the caller's
    ''' context. True when the file was saved.
    ''' </summary>
    Public Async Function DoDownloadFile(FolderPath As String, FilePath As String, Optional ReportCls As Action(Of ReportStatus) = Nothing, Optional token As CancellationToken = Nothing) As Task(Of Boolean)
        If String.IsNullOrEmpty(FilePath) Then Throw ExceptionCls.CreateException("No file given", "400")
        If String.IsNullOrEmpty(FolderPath) OrElse Not IO.Directory.Exists(FolderPath) Then Throw ExceptionCls.CreateException("Folder not found: " & FolderPath, "404")
        Dim Progress As IProgress(Of ReportStatus) = If(ReportCls Is Nothing, Nothing, New Progress(Of ReportStatus)(ReportCls))
        Using Data As IO.Stream = Await File.Download(FilePath, token)
            Using Target As New IO.MemoryStream()
                Await Data.CopyToAsync(Target)
                IO.File.WriteAllBytes(IO.Path.Combine(FolderPath, IO.Path.GetFileName(FilePath)), Target.ToArray())
            End Using
            If Progress IsNot Nothing Then Progress.Report(New ReportStatus With {.Finished = True, .ProgressPercentage = "100", .BytesTransferred = CStr(Data.Length), .TotalBytes = CStr(Data.Length), .TextStatus = "Download completed"})
        End Using
        Return True
    End Function

End Class
