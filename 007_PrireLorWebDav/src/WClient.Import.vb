Partial Public Class WClient

    ''' <summary>
    ''' What the HTML screen's import calls: saves the file at FilePathFull as FileSavePath through
    ''' DownloadFile. True when the file was written.
    ''' </summary>
    Public Async Function Download(FilePathFull As String, FileSavePath As String) As Task(Of Boolean)
        Dim Before As DateTime = If(IO.File.Exists(FileSavePath), IO.File.GetLastWriteTimeUtc(FileSavePath), DateTime.MinValue)
        Await DownloadFile(FilePathFull, FileSavePath)
        Return IO.File.Exists(FileSavePath) AndAlso IO.File.GetLastWriteTimeUtc(FileSavePath) <> Before
    End Function

End Class
