' Implements IClient as a WebDAV-style client whose connection settings are held in Shared
' properties, so every instance reads the server, base path, credentials and auth token last
' written by any constructor. The copy, move, list, delete, rename and folder members are thin
' wrappers that shape paths and hand off to helpers in the partial class. Download and upload go
' through DataDownloadUpload, with each transfer turning HttpProgressEventArgs into ReportStatus
' objects for an optional IProgress reporter. Construct an instance before any call, since Server
' and the token start unset.
Imports System.Net.Http.Handlers
Imports PrireLor.WebDav.Utility
Imports PrireLor.WebDav.XMLresponse

Partial Public Class WClient
    Implements IClient


    ''' <summary>
    ''' Selects which DataDownloadUpload method UploadFile calls; url has no matching case there, so
    ''' an upload of that type sends nothing.
    ''' </summary>
    Public Enum UploadTypes As Integer
        file = 0
        Stream = 1
        [String] = 2
        url = 3
    End Enum

    Private Shared _DAVbase As String
    Public Shared Property DAVbase As String
        Get
            Return Server & BasePath
        End Get
        Set(value As String)
            _DAVbase = value
        End Set
    End Property

    ''' <summary>
    ''' Writes every Shared setting, so a second construction replaces the connection for all
    ''' existing instances too. The token is the Base64 of "user:pass" encoded with the system
    ''' default code page, the form used by HTTP Basic authentication.
    ''' </summary>
    Public Sub New(ByVal Servr As String, ByVal BPath As String, ByVal UserName As String, ByVal PassWord As String)
        authToken = Convert.ToBase64String(System.Text.Encoding.Default.GetBytes([String].Format("{0}:{1}", UserName, PassWord)))
        User = UserName
        Pass = PassWord
        Server = Servr
        BasePath = BPath
    End Sub


    Private Shared _AuthToken As String
    Public Shared Property authToken As String
        Get
            Return _AuthToken
        End Get
        Set(value As String)
            _AuthToken = value
        End Set
    End Property

    Private Shared _User As String
    Public Shared Property User As String
        Get
            Return _User
        End Get
        Set(value As String)
            _User = value
        End Set
    End Property

    Private Shared _Pass As String
    Public Shared Property Pass As String
        Get
            Return _Pass
        End Get
        Set(value As String)
            _Pass = value
        End Set
    End Property

    Private Shared _server As String
    Public Shared Property Server As String
        Get
            Return _server
        End Get
        Set(value As String)
            _server = value.TrimEnd("/"c)
        End Set
    End Property


    ''' <summary>
    ''' Starts as "/" so DAVbase and GetRootPath yield a usable root before any assignment.
    ''' </summary>
    Private Shared _basePath As String = "/"
    Public Shared Property BasePath As String
        Get
            Return _basePath
        End Get
        Set(value As String)
            ' Normalizes to exactly one leading and trailing slash: "dav/files/" and "/dav/files"
            ' both become "/dav/files/", while "", "/" or "//" collapse to "/". Inner doubled
            ' slashes are kept.
            Dim nme = value.Trim("/"c)
            If String.IsNullOrEmpty(nme) Then
                _basePath = "/"
            Else
                _basePath = "/" + nme + "/"
            End If
        End Set
    End Property


    Public Function GetRootPath() As String
        Return (Server & BasePath & "/").TrimEnd("/"c) & "/"
    End Function


#Region "Copy & Move & MoveAndRename & Rename"

    ''' <summary>
    ''' Copy and Move differ only in the Boolean passed to doCotMotRen, True for copy and False for
    ''' move; Overwrite and token pass through unchanged.
    ''' </summary>
    Public Async Function Copy(SourceFilesFoldersPathFull As String, DestinationFilesFoldersPathFull As String, Optional Overwrite As Boolean = True, Optional ByVal token As System.Threading.CancellationToken = Nothing) As Task(Of JSON.JSONCopyMove) Implements IClient.Copy
        Return Await doCotMotRen(SourceFilesFoldersPathFull, DestinationFilesFoldersPathFull, Overwrite, True, token)
    End Function

    Public Async Function CopyAndRename(SourceFilesFoldersPathFull As String, DestinationFoldersPathFull As String, NewFileName As String, Optional Overwrite As Boolean = True, Optional ByVal token As System.Threading.CancellationToken = Nothing) As Task(Of JSON.JSONCopyMove) Implements IClient.CopyAndRename
        Dim newFilePath As String = DestinationFoldersPathFull.TrimEnd("/"c) + "/" + NewFileName
        Return Await doCotMotRen(SourceFilesFoldersPathFull, newFilePath, Overwrite, True, token)
    End Function

    Public Async Function Move(SourceFilesFoldersPathFull As String, DestinationFilesFoldersPathFull As String, Optional Overwrite As Boolean = True, Optional ByVal token As System.Threading.CancellationToken = Nothing) As Task(Of JSON.JSONCopyMove) Implements IClient.Move
        Return Await doCotMotRen(SourceFilesFoldersPathFull, DestinationFilesFoldersPathFull, Overwrite, False, token)
    End Function

    Public Async Function MoveAndRename(SourceFilesFoldersPathFull As String, DestinationFoldersPathFull As String, NewFileName As String, Optional Overwrite As Boolean = True, Optional ByVal token As System.Threading.CancellationToken = Nothing) As Task(Of JSON.JSONCopyMove) Implements IClient.MoveAndRename
        Dim newFilePath As String = DestinationFoldersPathFull.TrimEnd("/"c) + "/" + NewFileName
        Return Await doCotMotRen(SourceFilesFoldersPathFull, newFilePath, Overwrite, False, token)
    End Function

#End Region


#Region "GetList & Delete & CreateNewFolder & Rename"

    ''' <summary>
    ''' _Depth defaults to 1 and is forwarded with the token to GetFileFolders, which produces the
    ''' item list.
    ''' </summary>
    Public Async Function List(FolderPathFull As String, Optional _Depth As Integer = 1, Optional ByVal token As System.Threading.CancellationToken = Nothing) As Task(Of List(Of JSON.Item)) Implements IClient.List
        Return Await GetFileFolders(FolderPathFull, _Depth, token)
    End Function

    Public Async Function Delete(FilePathFull As String, Optional ByVal token As System.Threading.CancellationToken = Nothing) As Task(Of Boolean) Implements IClient.Delete
        Return Await DeleteFilesFolders(FilePathFull, token)
    End Function

    Public Async Function CreateNewFolder(DestinationFolderPathFull As String, NewFolderName As String, Optional ByVal token As System.Threading.CancellationToken = Nothing) As Task(Of Boolean) Implements IClient.CreateNewFolder
        ' MKCOL appends the name directly, so the folder address gets its trailing "/" here.
        Return Await MKCOL(DestinationFolderPathFull.TrimEnd("/"c) + "/", NewFolderName)
    End Function

    ''' <summary>
    ''' Files and folders share one rename helper; RenameFile and RenameFolder differ only in
    ''' parameter names.
    ''' </summary>
    Public Async Function RenameFile(FilesPathFull As String, NewFileName As String, Optional ByVal token As System.Threading.CancellationToken = Nothing) As Task(Of Boolean) Implements IClient.RenameFile
        Return Await RenameFilesFoldersById(FilesPathFull, NewFileName, token)
    End Function

    Private Shared Function GetParentUriString(uri As Uri) As String
        Return uri.AbsoluteUri.Remove(uri.AbsoluteUri.Length - uri.Segments.Last().Length)
    End Function

    Public Async Function RenameFolder(FolderPathFull As String, NewFolderName As String, Optional ByVal token As System.Threading.CancellationToken = Nothing) As Task(Of Boolean) Implements IClient.RenameFolder
        Return Await RenameFilesFoldersById(FolderPathFull, NewFolderName, token)
    End Function

#End Region

    ''' <summary>
    ''' Bytes arrives as a string and is converted implicitly in each comparison and division, so
    ''' non-numeric text throws. Units are 1024-based, e.g. "1536" gives 1.50 KB and "1073741824"
    ''' gives 1.00 GB; below 1024, Fix drops the fraction, so "512.7" gives 512 Bytes.
    ''' </summary>
    Private Shared Function FormatFileSize(Bytes As String) As String
        Dim SizeTxt As String = Nothing
        If Bytes >= 1073741824.0 Then
            SizeTxt = Format((Bytes / 1024.0 / 1024.0 / 1024.0), "#0.00") & " GB"
        ElseIf Bytes >= 1048576.0 Then
            SizeTxt = Format((Bytes / 1024.0 / 1024.0), "#0.00") & " MB"
        ElseIf Bytes >= 1024.0 Then
            SizeTxt = Format((Bytes / 1024.0), "#0.00") & " KB"
        ElseIf Bytes < 1024.0 Then
            SizeTxt = Fix(Bytes) & " Bytes"
        End If
        Return SizeTxt
    End Function


#Region "DOWNLOAD"

    ''' <summary>
    ''' Opens the remote resource as a stream, then copies it into a local file; FileMode.Create
    ''' replaces any existing file at FileSavePath. The Catch block is empty, so any failure while
    ''' opening or copying completes the task normally and may leave a partial file on disk.
    ''' </summary>
    Public Async Function DownloadFile(FilePathFull As String, FileSavePath As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional TimeOut As Integer = 60, Optional ByVal token As System.Threading.CancellationToken = Nothing) As Task Implements IClient.DownloadFile

        Try
            Using remoteStream As IO.Stream = Await DataDownloadUpload.GetStreamAsync(FilePathFull,
                                                       Sub(sender As Object, e As HttpProgressEventArgs)
                                                           ' A ReportStatus is built only when a reporter was
                                                           ' supplied; TotalBytes is null when the length is
                                                           ' unknown and is then reported as 0.
                                                           If ReportCls IsNot Nothing Then
                                                               ReportCls.Report(New ReportStatus() With {
                                                       .ProgressPercentage = e.ProgressPercentage,
                                                       .BytesTransferred = e.BytesTransferred,
                                                       .TotalBytes = If(e.TotalBytes, 0)})
                                                           End If
                                                       End Sub,
                                                       _proxi, TimeOut, token)
                Using localFileStream = New IO.FileStream(FileSavePath, IO.FileMode.Create)
                    ' Both streams are closed by the enclosing Using blocks in reverse order,
                    ' after this copy finishes.
                    Await remoteStream.CopyToAsync(localFileStream)
                End Using
            End Using
        Catch
        End Try

    End Function


    ''' <summary>
    ''' Returns the stream without disposing it, so the caller owns it and must close it; the
    ''' progress mapping matches DownloadFile.
    ''' </summary>
    Public Async Function DownloadFileAsStream(FilePathFull As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional TimeOut As Integer = 60, Optional ByVal token As System.Threading.CancellationToken = Nothing) As Task(Of IO.Stream) Implements IClient.DownloadFileAsStream
        Return Await DataDownloadUpload.GetStreamAsync(FilePathFull,
                                                       Sub(sender As Object, e As HttpProgressEventArgs)
                                                           If ReportCls IsNot Nothing Then
                                                               ReportCls.Report(New ReportStatus() With {
                                                       .ProgressPercentage = e.ProgressPercentage,
                                                       .BytesTransferred = e.BytesTransferred,
                                                       .TotalBytes = If(e.TotalBytes, 0)})
                                                           End If
                                                       End Sub,
                                                       _proxi, TimeOut, token)
    End Function

    ''' <summary>
    ''' Same progress mapping as the other downloads, but GetStringAsync returns the body as text.
    ''' </summary>
    Public Async Function DownloadFileAsString(FilePathFull As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional TimeOut As Integer = 60, Optional ByVal token As System.Threading.CancellationToken = Nothing) As Task(Of String) Implements IClient.DownloadFileAsString
        Return Await DataDownloadUpload.GetStringAsync(FilePathFull,
                                                        Sub(sender As Object, e As HttpProgressEventArgs)
                                                            If ReportCls IsNot Nothing Then
                                                                ReportCls.Report(New ReportStatus() With {
                                                        .ProgressPercentage = e.ProgressPercentage,
                                                        .BytesTransferred = e.BytesTransferred,
                                                        .TotalBytes = If(e.TotalBytes, 0)})
                                                            End If
                                                        End Sub,
                                                        _proxi, TimeOut, token)
    End Function


#End Region


#Region "UPLOAD"

    Public Async Function UploadFile(UploadToFolderPathFull As String, TheFile As Object, UploadType As UploadTypes, FileName As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional ByVal token As System.Threading.CancellationToken = Nothing) As Task Implements IClient.UploadFile
        ' Dispatches on UploadType and passes TheFile unchanged as Object to the chosen method.
        ' Every branch builds the same progress adapter; url or any other value matches no case
        ' and the task completes without sending anything.
        Select Case UploadType
            Case WClient.UploadTypes.file
                Await DataDownloadUpload.PutfileAsync(UploadToFolderPathFull, TheFile, FileName,
                                           Sub(sender As Object, e As HttpProgressEventArgs)
                                               If ReportCls IsNot Nothing Then
                                                   ReportCls.Report(New ReportStatus() With {
                                           .ProgressPercentage = e.ProgressPercentage,
                                           .BytesTransferred = e.BytesTransferred,
                                           .TotalBytes = If(e.TotalBytes, 0)})
                                               End If
                                           End Sub,
                                           _proxi, token)

            Case WClient.UploadTypes.Stream
                Await DataDownloadUpload.PutStreamAsync(UploadToFolderPathFull, TheFile, FileName,
                                           Sub(sender As Object, e As HttpProgressEventArgs)
                                               If ReportCls IsNot Nothing Then
                                                   ReportCls.Report(New ReportStatus() With {
                                           .ProgressPercentage = e.ProgressPercentage,
                                           .BytesTransferred = e.BytesTransferred,
                                           .TotalBytes = If(e.TotalBytes, 0)})
                                               End If
                                           End Sub,
                                           _proxi, token)

            Case WClient.UploadTypes.[String]
                Await DataDownloadUpload.PutStringAsync(UploadToFolderPathFull, TheFile, FileName,
                                           Sub(sender As Object, e As HttpProgressEventArgs)
                                               If ReportCls IsNot Nothing Then
                                                   ReportCls.Report(New ReportStatus() With {
                                           .ProgressPercentage = e.ProgressPercentage,
                                           .BytesTransferred = e.BytesTransferred,
                                           .TotalBytes = If(e.TotalBytes, 0)})
                                               End If
                                           End Sub,
                                           _proxi, token)
        End Select

    End Function


#End Region


End Class
