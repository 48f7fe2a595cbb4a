Imports System.Threading

''' <summary>
''' What a WebDAV client offers: the members WClient implements and the upload the program's
''' cloud export calls.
''' </summary>
Public Interface IClient
    Function Copy(SourceFilesFoldersPathFull As String, DestinationFilesFoldersPathFull As String, Optional Overwrite As Boolean = True, Optional ByVal token As CancellationToken = Nothing) As Task(Of JSON.JSONCopyMove)
    Function CopyAndRename(SourceFilesFoldersPathFull As String, DestinationFoldersPathFull As String, NewFileName As String, Optional Overwrite As Boolean = True, Optional ByVal token As CancellationToken = Nothing) As Task(Of JSON.JSONCopyMove)
    Function Move(SourceFilesFoldersPathFull As String, DestinationFilesFoldersPathFull As String, Optional Overwrite As Boolean = True, Optional ByVal token As CancellationToken = Nothing) As Task(Of JSON.JSONCopyMove)
    Function MoveAndRename(SourceFilesFoldersPathFull As String, DestinationFoldersPathFull As String, NewFileName As String, Optional Overwrite As Boolean = True, Optional ByVal token As CancellationToken = Nothing) As Task(Of JSON.JSONCopyMove)
    Function List(FolderPathFull As String, Optional _Depth As Integer = 1, Optional ByVal token As CancellationToken = Nothing) As Task(Of List(Of JSON.Item))
    Function Delete(FilePathFull As String, Optional ByVal token As CancellationToken = Nothing) As Task(Of Boolean)
    Function CreateNewFolder(DestinationFolderPathFull As String, NewFolderName As String, Optional ByVal token As CancellationToken = Nothing) As Task(Of Boolean)
    Function RenameFile(FilesPathFull As String, NewFileName As String, Optional ByVal token As CancellationToken = Nothing) As Task(Of Boolean)
    Function RenameFolder(FolderPathFull As String, NewFolderName As String, Optional ByVal token As CancellationToken = Nothing) As Task(Of Boolean)
    Function DownloadFile(FilePathFull As String, FileSavePath As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional TimeOut As Integer = 60, Optional ByVal token As CancellationToken = Nothing) As Task
    Function DownloadFileAsStream(FilePathFull As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional TimeOut As Integer = 60, Optional ByVal token As CancellationToken = Nothing) As Task(Of IO.Stream)
    Function DownloadFileAsString(FilePathFull As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional TimeOut As Integer = 60, Optional ByVal token As CancellationToken = Nothing) As Task(Of String)
    Function UploadFile(UploadToFolderPathFull As String, TheFile As Object, UploadType As WClient.UploadTypes, FileName As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional ByVal token As CancellationToken = Nothing) As Task
    Function Upload2Me(FileToUpload As IO.Stream, FileName As String, ReportCls As IProgress(Of ReportStatus), token As CancellationToken) As Task(Of Boolean)
End Interface
