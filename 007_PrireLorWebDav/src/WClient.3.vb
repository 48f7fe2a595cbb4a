Imports System.Threading

Partial Public Class WClient

    ''' <summary>
    ''' Copies (IsCopy) or moves the item at one full address to another.
    ''' </summary>
    Private Async Function doCotMotRen(SourcePathFull As String, DestinationPathFull As String, Overwrite As Boolean, IsCopy As Boolean, token As CancellationToken) As Task(Of JSON.JSONCopyMove)
        token.ThrowIfCancellationRequested()
        If IsCopy Then
            Return Await COPY(SourcePathFull, DestinationPathFull, Overwrite)
        End If
        Return Await MOVE(SourcePathFull, DestinationPathFull, Overwrite)
    End Function

    ''' <summary>
    ''' The files and folders in the folder at the path (under Server) with PROPFIND.
    ''' </summary>
    Private Async Function GetFileFolders(FolderPath As String, Depth As Integer, token As CancellationToken) As Task(Of List(Of JSON.Item))
        token.ThrowIfCancellationRequested()
        Return Await PROPFIND(FolderPath, Depth)
    End Function

    Private Async Function DeleteFilesFolders(PathFull As String, token As CancellationToken) As Task(Of Boolean)
        token.ThrowIfCancellationRequested()
        Return Await WClient.Delete(PathFull)
    End Function

    ''' <summary>
    ''' Renames the item at the full address in its folder; a folder's address ends with "/".
    ''' </summary>
    Private Async Function RenameFilesFoldersById(PathFull As String, NewName As String, token As CancellationToken) As Task(Of Boolean)
        token.ThrowIfCancellationRequested()
        If PathFull.EndsWith("/") Then
            Return Await RENAME_DIR(PathFull, NewName)
        End If
        Return Await RENAME(PathFull, NewName)
    End Function

    ''' <summary>
    ''' Uploads the stream as FileName into the root folder (Server and BasePath), as the program's
    ''' cloud export calls every client. True when the server took it.
    ''' </summary>
    Public Async Function Upload2Me(FileToUpload As IO.Stream, FileName As String, ReportCls As IProgress(Of ReportStatus), token As CancellationToken) As Task(Of Boolean) Implements IClient.Upload2Me
        Await UploadFile(GetRootPath(), FileToUpload, UploadTypes.Stream, FileName, ReportCls, Nothing, token)
        Return True
    End Function

End Class
