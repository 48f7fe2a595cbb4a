' Wraps a document service's web API in async methods: File covers single and batch file
' operations, downloads and uploads; Folder covers folder operations; GetToken gets an auth token
' or builds a browser sign-in URL. Every File and Folder request URL is built from OAuth constants
' with Z.AccessToken in the query string, so the token must be set before any of those calls. Most
' methods form-encode their arguments through Z.UrlPostParams, POST them with a short-lived
' HttpClient, and hand the response text to Z.JSONConverter with the matching result type.
' Downloads instead GET through HttpClientConfig and copy the body in chunks, reporting progress
' and observing a cancellation token.
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports Newtonsoft.Json

Namespace PrireLor.ZohoDocsSDK

    Partial Public Class File
        Implements IFile


        ''' <summary>
        ''' Rename Any Documnet
        ''' </summary>
        ''' <param name="SourceFileID"></param>
        ''' <param name="NewFileName"></param>
        ''' <returns></returns>
        Async Function RenameFile(ByVal SourceFileID As String, ByVal NewFileName As String) As Task(Of JSON.JSON_RenameFile) Implements IFile.RenameFile

            'Urls
            Dim PostURL As String = OAuth.API_URL & OAuth.API_URL_Rename & "/" & SourceFileID & "?" &
                OAuth.API_AccessToken & Z.AccessToken

            'Content
            Dim PostCont As FormUrlEncodedContent, RespMSG As HttpResponseMessage

            ' A new HttpClient is made for each call and disposed when the Using block ends.
            ' PostAsync by default buffers the whole response body before it completes, so the
            ' Return below can still read the content after the client is gone.
            Using Client As New HttpClient

                ' Arguments go to UrlPostParams as name, value, name, value: here the response
                ' style and the new file name. The file ID travels in the URL path, not in the
                ' form.
                PostCont = Z.UrlPostParams(OAuth.API_response, Z.ResponseStyle.Xml, OAuth.API_FileName, NewFileName)

                'Post
                RespMSG = Await Client.PostAsync(PostURL, PostCont)
            End Using


            ' ReadAsStringAsync().Result waits for the buffered text, which Z.JSONConverter turns
            ' into the result type it is given at run time, here JSON_RenameFile.
            Return Z.JSONConverter(RespMSG.Content.ReadAsStringAsync().Result, GetType(JSON.JSON_RenameFile))


        End Function

        ''' <summary>
        ''' Move Any Documnet
        ''' </summary>
        ''' <param name="SourceFileID"></param>
        ''' <param name="DestinationFolderID"></param>
        ''' <returns></returns>
        Async Function MoveFile(ByVal SourceFileID As String, ByVal DestinationFolderID As String) As Task(Of JSON.JSON_MoveFile) Implements IFile.MoveFile

            'Urls
            Dim PostURL As String = OAuth.API_URL & OAuth.API_URL_Move & "/" & SourceFileID & "?" &
                OAuth.API_AccessToken & Z.AccessToken

            'Content
            Dim PostCont As FormUrlEncodedContent, RespMSG As HttpResponseMessage

            Using Client As New HttpClient
                ' Same request shape as RenameFile; only the endpoint and the form field differ,
                ' with the destination folder ID in place of the new name.
                PostCont = Z.UrlPostParams(OAuth.API_response, Z.ResponseStyle.Xml, OAuth.API_DestinationFolderID, DestinationFolderID)

                'Post
                RespMSG = Await Client.PostAsync(PostURL, PostCont)
            End Using


            Return Z.JSONConverter(RespMSG.Content.ReadAsStringAsync().Result, GetType(JSON.JSON_MoveFile))


        End Function

        ''' <summary>
        ''' Delete Any Documnet
        ''' </summary>
        ''' <param name="SourceFileID"></param>
        ''' <returns></returns>
        Async Function TrashFile(ByVal SourceFileID As String) As Task(Of JSON.JSON_TrashFile) Implements IFile.TrashFile

            'Urls
            Dim PostURL As String = OAuth.API_URL & OAuth.API_URL_trash & "/" & SourceFileID & "?" &
                OAuth.API_AccessToken & Z.AccessToken

            'Content
            Dim PostCont As FormUrlEncodedContent, RespMSG As HttpResponseMessage

            Using Client As New HttpClient
                ' Trashing needs nothing beyond the file ID in the path, so the form carries only
                ' the response style.
                PostCont = Z.UrlPostParams(OAuth.API_response, Z.ResponseStyle.Xml)

                'Post
                RespMSG = Await Client.PostAsync(PostURL, PostCont)
            End Using


            Return Z.JSONConverter(RespMSG.Content.ReadAsStringAsync().Result, GetType(JSON.JSON_TrashFile))


        End Function

        ''' <summary>
        ''' Move Any Documnet
        ''' </summary>
        ''' <param name="SourceFilesIDs"></param>
        ''' <param name="DestinationFolderID"></param>
        ''' <returns></returns>
        Async Function MoveMultipleFiles(ByVal SourceFilesIDs As List(Of String), ByVal DestinationFolderID As String) As Task(Of JSON.JSON_MoveMultipleFiles) Implements IFile.MoveMultipleFiles

            'Urls
            Dim PostURL As String = OAuth.API_URL & OAuth.API_URL_Move & "?" &
                OAuth.API_AccessToken & Z.AccessToken

            'Content
            Dim PostCont As FormUrlEncodedContent, RespMSG As HttpResponseMessage

            Using Client As New HttpClient
                ' Batch form: the URL has no file ID, and the whole SourceFilesIDs list is sent
                ' under the literal field name "files" beside the destination. The list is not
                ' checked, so an empty one is passed on as it is.
                PostCont = Z.UrlPostParams(OAuth.API_response, Z.ResponseStyle.Xml, OAuth.API_DestinationFolderID, DestinationFolderID, "files", SourceFilesIDs)

                'Post
                RespMSG = Await Client.PostAsync(PostURL, PostCont)
            End Using


            ' The result type differs from MoveFile's even though both use the API_URL_Move
            ' endpoint; only the absence of an ID in the path and the "files" field set the two
            ' apart.
            Return Z.JSONConverter(RespMSG.Content.ReadAsStringAsync().Result, GetType(JSON.JSON_MoveMultipleFiles))


        End Function

        ''' <summary>
        ''' Copy any Document
        ''' </summary>
        ''' <param name="SourceFileID"></param>
        ''' <param name="DestinationFolderID"></param>
        ''' <returns></returns>
        Async Function CopyFile(ByVal SourceFileID As String, ByVal DestinationFolderID As String) As Task(Of JSON.JSON_CopyFile) Implements IFile.CopyFile

            'Urls
            Dim PostURL As String = OAuth.API_URL & OAuth.API_URL_Copy & "/" & SourceFileID & "?" &
                OAuth.API_AccessToken & Z.AccessToken

            'Content
            Dim PostCont As FormUrlEncodedContent, RespMSG As HttpResponseMessage

            Using Client As New HttpClient
                ' Same body as MoveFile; the API_URL_Copy endpoint is what makes this request a
                ' copy.
                PostCont = Z.UrlPostParams(OAuth.API_response, Z.ResponseStyle.Xml, OAuth.API_DestinationFolderID, DestinationFolderID)

                'Post
                RespMSG = Await Client.PostAsync(PostURL, PostCont)
            End Using

            Return Z.JSONConverter(RespMSG.Content.ReadAsStringAsync().Result, GetType(JSON.JSON_CopyFile))


        End Function

        ''' <summary>
        ''' Copy any Document
        ''' </summary>
        ''' <param name="SourceFilesIDs"></param>
        ''' <param name="DestinationFolderID"></param>
        ''' <returns></returns>
        Async Function CopyMultipleFiles(ByVal SourceFilesIDs As List(Of String), ByVal DestinationFolderID As String) As Task(Of JSON.JSON_CopyMultipleFiles) Implements IFile.CopyMultipleFiles

            'Urls
            Dim PostURL As String = OAuth.API_URL & OAuth.API_URL_Copy & "?" &
                OAuth.API_AccessToken & Z.AccessToken

            'Content
            Dim PostCont As FormUrlEncodedContent, RespMSG As HttpResponseMessage

            Using Client As New HttpClient
                ' Mirrors MoveMultipleFiles on the copy endpoint: the IDs go under "files", the
                ' destination in its own field.
                PostCont = Z.UrlPostParams(OAuth.API_response, Z.ResponseStyle.Xml, OAuth.API_DestinationFolderID, DestinationFolderID, "files", SourceFilesIDs)

                'Post
                RespMSG = Await Client.PostAsync(PostURL, PostCont)
            End Using

            Return Z.JSONConverter(RespMSG.Content.ReadAsStringAsync().Result, GetType(JSON.JSON_CopyMultipleFiles))

        End Function

        ''' <summary>
        ''' Download Files
        ''' </summary>
        ''' <param name="FileID"></param>
        ''' <param name="FileSaveDir"></param>
        ''' <param name="FileName"></param>
        ''' <param name="DestinationFileVersion">default None</param>
        ''' <param name="ReportCls">File Uploader Progress</param>
        ''' <param name="_proxi">Proxy Configuration</param>
        ''' <param name="TimeOut">default 60 Second</param>
        ''' <param name="token"></param>
        Async Function DownloadFile(ByVal FileID As String, ByVal FileSaveDir As String, ByVal FileName As String, Optional ByVal DestinationFileVersion As String = Nothing, Optional ByVal ReportCls As IProgress(Of ReportStatus) = Nothing, Optional ByVal _proxi As ProxyConfig = Nothing, Optional ByVal TimeOut As Integer = 60, Optional ByVal token As Threading.CancellationToken = Nothing) As Task Implements IFile.DownloadFile

            'Urls
            Dim PostURL As String = OAuth.API_URL & OAuth.API_API_URL_Download & "/" & FileID & "?" &
                OAuth.API_AccessToken & Z.AccessToken

            ' A version is added as one more query pair only when given; without it the URL
            ' carries just the access token.
            If Not IsNothing(DestinationFileVersion) Then
                PostURL &= "&" & OAuth.API_FileVersion & DestinationFileVersion
            End If

            ' The client comes from HttpClientConfig with the caller's proxy settings and TimeOut,
            ' not a bare HttpClient as in the form-post methods.
            Using Client As Net.Http.HttpClient = HttpClientConfig(_proxi, TimeOut, False)

                Dim ResponseStream As HttpResponseMessage
                Dim CancelTkn As New Threading.CancellationTokenSource

                ' GetAsync with no completion option completes only after the whole body has been
                ' received, so the loop below copies from content already held by the response.
                ResponseStream = Await Client.GetAsync(PostURL, CancelTkn.Token)

                ' FileMode.Create replaces any file of the same name, FileShare.None locks it
                ' during the copy, and the last two arguments give a 4096-byte buffer with
                ' asynchronous I/O. The path is joined with a backslash, e.g. C:\Temp and a.pdf
                ' give C:\Temp\a.pdf.
                Using FileStream As New IO.FileStream(FileSaveDir & "\" & FileName, IO.FileMode.Create, IO.FileAccess.Write, IO.FileShare.None, 4096, True)

                    ' VB array bounds are inclusive, so this buffer holds 2049 bytes and each read
                    ' returns at most that many.
                    Dim buffer(2048) As Byte
                    Dim TotalBytesRead As Long = 0

                    ' Each pass copies one chunk; the running count of bytes written is compared
                    ' with the Content-Length header.
                    Do While TotalBytesRead < ResponseStream.Content.Headers.ContentLength Or Nothing

                        ' Cancellation is checked before every chunk and the same token goes to
                        ' ReadAsync and WriteAsync; when it fires, the Using blocks close the file
                        ' with only the chunks copied so far.
                        token.ThrowIfCancellationRequested()

                        ' The inner Await gets the body as a stream, the outer one reads the next
                        ' chunk of it into buffer.
                        Dim BytesRead As Integer = Await (Await ResponseStream.Content.ReadAsStreamAsync()).ReadAsync(buffer, 0, buffer.Length, token)

                        ' A zero-byte read means the body has no more data.
                        If BytesRead = 0 Then
                            Exit Do
                        End If
                        ' Only BytesRead bytes are written, since the last chunk usually fills
                        ' just part of buffer.
                        Await FileStream.WriteAsync(buffer, 0, BytesRead, token)
                        'Report Progress
                        If Not IsNothing(ReportCls) Then
                            ' A missing Content-Length becomes 0, which sets the percentage to 0
                            ' below instead of dividing by zero.
                            Dim TotalBytes As Long = CLng(If(ResponseStream.Content.Headers.ContentLength, 0))
                            ' Progress counts the chunk just written before TotalBytesRead is
                            ' advanced: for a 10000-byte body the second full chunk gives (2049 +
                            ' 2049) * 100 \ 10000 = 40 percent, integer division rounding down.
                            ReportCls.Report(New ReportStatus() With {.ProgressPercentage = If(TotalBytes > 0, CInt((TotalBytesRead + BytesRead) * 100 \ TotalBytes), 0), .BytesTransferred = TotalBytesRead + BytesRead, .TotalBytes = TotalBytes})
                        End If
                        ' Advanced last so the report above can add BytesRead on its own.
                        TotalBytesRead += BytesRead
                    Loop
                End Using
            End Using
        End Function

        ''' <summary>
        ''' Download Files to File Stream
        ''' </summary>
        ''' <param name="FileID"></param>
        ''' <param name="ReportCls"></param>
        ''' <param name="_proxi"></param>
        ''' <param name="TimeOut"></param>
        ''' <param name="token"></param>
        Async Function DownloadFileAsStream(ByVal FileID As String, Optional ByVal ReportCls As IProgress(Of ReportStatus) = Nothing, Optional ByVal _proxi As ProxyConfig = Nothing, Optional ByVal TimeOut As Integer = 60, Optional ByVal token As Threading.CancellationToken = Nothing) As Task(Of IO.Stream) Implements IFile.DownloadFileAsStream


            'Urls
            Dim PostURL As String = OAuth.API_URL & OAuth.API_API_URL_Download & "/" & FileID & "?" &
                OAuth.API_AccessToken & Z.AccessToken


            ' Same request and copy loop as DownloadFile, but the chunks go into memory and no
            ' file version can be asked for.
            Using Client As Net.Http.HttpClient = HttpClientConfig(_proxi, TimeOut, False)

                Dim ResponseStream As HttpResponseMessage
                Dim CancelTkn As New Threading.CancellationTokenSource

                ResponseStream = Await Client.GetAsync(PostURL, CancelTkn.Token)


                ' 4096 is only the starting capacity; the MemoryStream grows to hold the whole
                ' file, so memory use follows file size. It is returned undisposed, so the caller
                ' owns it.
                Dim FileStream As New IO.MemoryStream(4096)
                Dim buffer(2048) As Byte
                ' Assigning Nothing to a Long gives 0.
                Dim TotalBytesRead As Long = Nothing
                Do While TotalBytesRead < ResponseStream.Content.Headers.ContentLength Or Nothing

                    ' If cancellation fires, the exception leaves the partly filled MemoryStream
                    ' unreturned.
                    token.ThrowIfCancellationRequested()

                    Dim BytesRead As Integer = Await (Await ResponseStream.Content.ReadAsStreamAsync()).ReadAsync(buffer, 0, buffer.Length, token)

                    If BytesRead = 0 Then
                        Exit Do
                    End If
                    Await FileStream.WriteAsync(buffer, 0, BytesRead, token)

                    'Report Progress
                    If Not IsNothing(ReportCls) Then
                        Dim TotalBytes As Long = CLng(If(ResponseStream.Content.Headers.ContentLength, 0))
                        ' Computed exactly as in DownloadFile, from the chunk just written plus
                        ' the bytes before it.
                        ReportCls.Report(New ReportStatus() With {.ProgressPercentage = If(TotalBytes > 0, CInt((TotalBytesRead + BytesRead) * 100 \ TotalBytes), 0), .BytesTransferred = TotalBytesRead + BytesRead, .TotalBytes = TotalBytes})
                    End If
                    TotalBytesRead += BytesRead
                Loop

                ' Rewound so the caller reads from the first byte; left at the end, a read would
                ' return nothing.
                FileStream.Position = 0
                ' Returning inside Using still disposes the HttpClient, while the MemoryStream
                ' stays open for the caller.
                Return FileStream
            End Using

        End Function

        ''' <summary>
        ''' Upload Any Documnet
        ''' </summary>
        ''' <param name="FileToUpload">Can be : FilePath or System.IO.Stream or Media.Image or Media.MemoryStream</param>
        ''' <param name="FileName"></param>
        ''' <param name="DestinationFolderID"></param>
        ''' <param name="DestinationWorkspaceID"></param>
        ''' <param name="UploadType"></param>
        ''' <returns></returns>
        Async Function UploadLocal(ByVal FileToUpload As Object, ByVal FileName As String, ByVal UploadType As UploadTypes, Optional ByVal DestinationFolderID As String = Nothing, Optional ByVal DestinationWorkspaceID As String = Nothing, Optional ByVal ReportCls As IProgress(Of ReportStatus) = Nothing, Optional ByVal _proxi As ProxyConfig = Nothing, Optional ByVal token As Threading.CancellationToken = Nothing) As Task(Of JSON.JSON_UploadLocal) Implements IFile.UploadLocal

            'Urls
            Dim PostURL As String = OAuth.API_URL & OAuth.API_URL_Upload & "?" &
                OAuth.API_AccessToken & Z.AccessToken

            ' PostCont is multipart here, unlike the other methods, because the body carries the
            ' file itself.
            Dim PostCont As MultipartFormDataContent, RespMSG As HttpResponseMessage

            ' Only the FilePath and Stream members of UploadTypes have a branch.
            Select Case UploadType

                ' In this branch FileToUpload (a path or a System.IO.Stream) is handed to
                ' UploadImg together with FileName to build the multipart body.
                Case UploadTypes.FilePath, UploadTypes.Stream

                    'Content
                    PostCont = ZhOutilities.UploadImg(FileToUpload, FileName)

                    ' Folder and workspace IDs become extra multipart parts only when given, each
                    ' wrapped by Z.UrlStringContent and named by its OAuth field constant.
                    If Not IsNothing(DestinationFolderID) Then
                        PostCont.Add(Z.UrlStringContent(DestinationFolderID), OAuth.API_DestinationFolderID)
                    End If

                    If Not IsNothing(DestinationWorkspaceID) Then
                        PostCont.Add(Z.UrlStringContent(DestinationWorkspaceID), OAuth.API_DestinationWourkSpaceID)
                    End If

                    ' The timeout passed is fixed at 60 here, while the download methods take it
                    ' from the caller.
                    Using Client As Net.Http.HttpClient = HttpClientConfig(_proxi, 60, True)
                        'Post
                        Dim CancelTkn As New Threading.CancellationTokenSource
                        ' The post is started without awaiting so the loop can watch it; the token
                        ' given to it comes from a new CancellationTokenSource, separate from the
                        ' caller's token.
                        Dim Posttsk As Task(Of Net.Http.HttpResponseMessage) = Client.PostAsync(PostURL, PostCont, CancelTkn.Token)

                        'List of Tasks
                        Dim PostTasks As New List(Of Task) From {Posttsk}
                        ' The list starts with a single task, so this loop runs once: it checks
                        ' the caller's token, waits for the post, takes its response and removes
                        ' the task.
                        Do While PostTasks.Count > 0

                            token.ThrowIfCancellationRequested()

                            'If First Reached End
                            Dim PostTask As Task = Await Task.WhenAny(PostTasks)
                            ' WhenAny returns the finished task itself, so reference equality
                            ' picks out the post; Result then returns at once, or rethrows if the
                            ' post failed.
                            If PostTask Is Posttsk Then
                                RespMSG = Posttsk.Result
                            End If

                            ' Removing the finished task empties the list and ends the loop.
                            PostTasks.Remove(PostTask)

                        Loop
                    End Using

            End Select

            ' Parsed into JSON_UploadLocal the same way the form-post methods parse their replies.
            Return Z.JSONConverter(RespMSG.Content.ReadAsStringAsync().Result, GetType(JSON.JSON_UploadLocal))


        End Function

        ''' <summary>
        ''' Delete Any Documnet
        ''' </summary>
        ''' <param name="SourceFileID"></param>
        ''' <returns></returns>
        Async Function DeleteFile(ByVal SourceFileID As String) As Task(Of JSON.JSON_DeleteFile) Implements IFile.DeleteFile

            'Urls
            Dim PostURL As String = OAuth.API_URL & OAuth.API_URL_Delete & "/" & SourceFileID & "?" &
                OAuth.API_AccessToken & Z.AccessToken

            'Content
            Dim PostCont As FormUrlEncodedContent, RespMSG As HttpResponseMessage

            Using Client As New HttpClient
                ' Same shape as TrashFile; only the API_URL_Delete endpoint differs.
                PostCont = Z.UrlPostParams(OAuth.API_response, Z.ResponseStyle.Xml)

                'Post
                RespMSG = Await Client.PostAsync(PostURL, PostCont)
            End Using


            Return Z.JSONConverter(RespMSG.Content.ReadAsStringAsync().Result, GetType(JSON.JSON_DeleteFile))


        End Function

        ''' <summary>
        ''' Retrieve File Revision Details
        ''' </summary>
        ''' <param name="FileID"></param>
        ''' <param name="RevisionType"></param>
        ''' <returns></returns>
        Async Function FileRevisionDetails(ByVal FileID As String, ByVal RevisionType As ZhOutilities.RevisionType) As Task(Of JSON.JSON_FileRevisionDetails) Implements IFile.FileRevisionDetails

            'Urls
            Dim PostURL As String = OAuth.API_URL & OAuth.API_URL_FileRevisionDetails & "/" & FileID & "?" &
                OAuth.API_AccessToken & Z.AccessToken

            'Content
            Dim PostCont As FormUrlEncodedContent, RespMSG As HttpResponseMessage

            Using Client As New HttpClient
                ' ToString on an enum gives the member's name, so the name, not its number, is
                ' what the service receives.
                PostCont = Z.UrlPostParams(OAuth.API_response, Z.ResponseStyle.Xml, OAuth.API_RevisionType, RevisionType.ToString())

                'Post
                RespMSG = Await Client.PostAsync(PostURL, PostCont)
            End Using


            Return Z.JSONConverter(RespMSG.Content.ReadAsStringAsync().Result, GetType(JSON.JSON_FileRevisionDetails))


        End Function

#Region "UploadTypes"
        ''' <summary>
        ''' Tells UploadLocal how FileToUpload is to be read; the members take the values 0 to 3 in
        ''' declaration order.
        ''' </summary>
        Public Enum UploadTypes
            FilePath
            Stream
            ''' <summary>
            ''' UploadLocal has no branch for this member or for [String].
            ''' </summary>
            BytesArry
            ''' <summary>
            ''' The brackets let the keyword String serve as a member name.
            ''' </summary>
            [String]
        End Enum
#End Region

    End Class

    ''' <summary>
    ''' Groups the folder calls; each form-posts to its endpoint with the folder ID in the path,
    ''' except CreateNewFolder, whose folder does not exist yet, and parses the reply like the File
    ''' methods.
    ''' </summary>
    Public Class Folder
        Implements IFolder


        ''' <summary>
        ''' Create New Folder
        ''' </summary>
        ''' <param name="FolderName"></param>
        ''' <param name="DestinationFolderID"></param>
        ''' <returns></returns>
        Async Function CreateNewFolder(ByVal FolderName As String, Optional ByVal DestinationFolderID As String = Nothing) As Task(Of JSON.JSON_CreateNewFolder) Implements IFolder.CreateNewFolder

            'Urls
            Dim PostURL As String = OAuth.API_URL & OAuth.API_URL_CreateFolder & "?" &
                OAuth.API_AccessToken & Z.AccessToken

            'Content
            Dim PostCont As FormUrlEncodedContent, RespMSG As HttpResponseMessage

            Using Client As New HttpClient
                ' Folder name and parent ID are sent together; DestinationFolderID is optional,
                ' and when it is Nothing it is still handed to UrlPostParams, which decides what
                ' is sent.
                PostCont = Z.UrlPostParams(OAuth.API_response, Z.ResponseStyle.Xml, OAuth.API_name, FolderName, OAuth.API_parent_id, DestinationFolderID)

                'Post
                RespMSG = Await Client.PostAsync(PostURL, PostCont)
            End Using


            Return Z.JSONConverter(RespMSG.Content.ReadAsStringAsync().Result, GetType(JSON.JSON_CreateNewFolder))

        End Function

        ''' <summary>
        ''' Rename Any Folder 
        ''' </summary>
        ''' <param name="FolderID"></param>
        ''' <param name="NewFolderName"></param>
        ''' <returns></returns>
        Async Function RenameFolder(ByVal FolderID As String, ByVal NewFolderName As String) As Task(Of JSON.JSON_RenameFolder) Implements IFolder.RenameFolder

            'Urls
            Dim PostURL As String = OAuth.API_URL & OAuth.API_URL_CreateFolder & "\" & FolderID & "?" &
                OAuth.API_AccessToken & Z.AccessToken

            'Content
            Dim PostCont As FormUrlEncodedContent, RespMSG As HttpResponseMessage

            Using Client As New HttpClient
                ' The folder ID sits in the path and the new name in the API_FolderName form
                ' field.
                PostCont = Z.UrlPostParams(OAuth.API_response, Z.ResponseStyle.Xml, OAuth.API_FolderName, NewFolderName)

                'Post
                RespMSG = Await Client.PostAsync(PostURL, PostCont)
            End Using


            Return Z.JSONConverter(RespMSG.Content.ReadAsStringAsync().Result, GetType(JSON.JSON_RenameFolder))

        End Function

        ''' <summary>
        ''' Delete Any Folder
        ''' </summary>
        ''' <param name="FolderID"></param>
        ''' <returns></returns>
        Async Function TrashFolder(ByVal FolderID As String) As Task(Of JSON.JSON_TrashFolder) Implements IFolder.TrashFolder

            'Urls
            Dim PostURL As String = OAuth.API_URL & OAuth.API_URL_Trash_Folder & "/" & FolderID & "?" &
                OAuth.API_AccessToken & Z.AccessToken

            'Content
            Dim PostCont As FormUrlEncodedContent, RespMSG As HttpResponseMessage

            Using Client As New HttpClient
                ' Only the response style is posted; the trash endpoint and the folder ID in its
                ' path select the folder.
                PostCont = Z.UrlPostParams(OAuth.API_response, Z.ResponseStyle.Xml)

                'Post
                RespMSG = Await Client.PostAsync(PostURL, PostCont)
            End Using


            Return Z.JSONConverter(RespMSG.Content.ReadAsStringAsync().Result, GetType(JSON.JSON_TrashFolder))

        End Function

        ''' <summary>
        ''' Move Any Folder
        ''' </summary>
        ''' <param name="FolderID"></param>
        ''' <param name="ParentFolderID"></param>
        ''' <param name="DestinationFolderID"></param>
        ''' <returns></returns>
        Async Function MoveFolder(ByVal FolderID As String, ByVal ParentFolderID As String, ByVal DestinationFolderID As String) As Task(Of JSON.JSON_MoveFolder) Implements IFolder.MoveFolder

            'Urls
            Dim PostURL As String = OAuth.API_URL & OAuth.API_URL_CreateFolder & "/" & FolderID & "/" & OAuth.API_URL_Move & ParentFolderID & "?" &
                OAuth.API_AccessToken & Z.AccessToken

            'Content
            Dim PostCont As FormUrlEncodedContent, RespMSG As HttpResponseMessage

            Using Client As New HttpClient
                ' The path carries both the folder ID and ParentFolderID, while the destination
                ' goes in the form.
                PostCont = Z.UrlPostParams(OAuth.API_response, Z.ResponseStyle.Xml, OAuth.API_DestinationFolderID, DestinationFolderID)

                'Post
                RespMSG = Await Client.PostAsync(PostURL, PostCont)
            End Using


            Return Z.JSONConverter(RespMSG.Content.ReadAsStringAsync().Result, GetType(JSON.JSON_MoveFolder))

        End Function

        ''' <summary>
        ''' Copy Any Folder
        ''' </summary>
        ''' <param name="FolderID"></param>
        ''' <param name="DestinationFolderID"></param>
        ''' <returns></returns>
        Async Function CopyFolder(ByVal FolderID As String, ByVal DestinationFolderID As String) As Task(Of JSON.JSON_CopyFolder) Implements IFolder.CopyFolder

            'Urls
            Dim PostURL As String = OAuth.API_URL & OAuth.API_URL_CreateFolder & "/" & FolderID & "/" & OAuth.API_URL_Copy & "?" &
                OAuth.API_AccessToken & Z.AccessToken

            'Content
            Dim PostCont As FormUrlEncodedContent, RespMSG As HttpResponseMessage

            Using Client As New HttpClient
                ' Unlike MoveFolder, no parent ID is needed: the path is the folder ID followed by
                ' the copy segment.
                PostCont = Z.UrlPostParams(OAuth.API_response, Z.ResponseStyle.Xml, OAuth.API_DestinationFolderID, DestinationFolderID)

                'Post
                RespMSG = Await Client.PostAsync(PostURL, PostCont)
            End Using


            Return Z.JSONConverter(RespMSG.Content.ReadAsStringAsync().Result, GetType(JSON.JSON_CopyFolder))

        End Function


        ''' <summary>
        ''' Permanently delete any folder
        ''' </summary>
        ''' <param name="FolderID"></param>
        ''' <returns></returns>
        Async Function DeleteFolder(ByVal FolderID As String) As Task(Of JSON.JSON_DeleteFolder) Implements IFolder.DeleteFolder

            'Urls
            Dim PostURL As String = OAuth.API_URL & OAuth.API_URL_Delete & FolderID & "?" &
                OAuth.API_AccessToken & Z.AccessToken

            'Content
            Dim PostCont As FormUrlEncodedContent, RespMSG As HttpResponseMessage

            Using Client As New HttpClient
                ' Uses the same API_URL_Delete endpoint as DeleteFile, with the folder ID after it
                ' in the path.
                PostCont = Z.UrlPostParams(OAuth.API_response, Z.ResponseStyle.Xml)

                'Post
                RespMSG = Await Client.PostAsync(PostURL, PostCont)
            End Using


            Return Z.JSONConverter(RespMSG.Content.ReadAsStringAsync().Result, GetType(JSON.JSON_DeleteFolder))

        End Function

    End Class

    Partial Public Class GetToken

        ''' <summary>
        ''' Generates a new authentication token for the user (To generate an AuthToken from a Web Application use Get_GenerateAuthToken_FromBrowser) 
        ''' Refer To API for Further Info
        ''' </summary>
        ''' <param name="Email"></param>
        ''' <param name="Password"></param>
        ''' <returns></returns>
        Shared Async Function Get_GenerateAuthToken(ByVal Email As String, ByVal Password As String) As Task(Of String)

            'Urls
            Dim PostURL As String = OAuth.API_URL & OAuth.API_URL_AccountServer & "/" & OAuth.API_URL_AuthToken
            'Content
            Dim PostCont As FormUrlEncodedContent, RespMSG As HttpResponseMessage

            ' Signing in needs no access token, so the URL has no token pair, and this is the only
            ' form here posted without a response style.
            Using Client As New HttpClient

                ' Email and password go in the form body together with the service name, under
                ' field names taken from OAuth.
                PostCont = Z.UrlPostParams(OAuth.API_Email, Email, OAuth.API_Password, Password, OAuth.API_ECHO_servicename, OAuth.API_servicename)

                'Post
                RespMSG = Await Client.PostAsync(PostURL, PostCont)
            End Using

            ' The whole body is read as text first, because its format is only known after the
            ' token pattern is tested.
            Dim RSPNS As String = RespMSG.Content.ReadAsStringAsync().Result

            'AuthTocken Return only : string
            'ID Return an xml
            'Error Return a json

            If Not System.Text.RegularExpressions.Regex.IsMatch(RSPNS, "AUTHTOKEN=(\w+)") Then
                '{"response":{"error":{"Code":"Wrong Email Address.","detail":"API_INVALID_USER"}}}
                Dim objJsonT As JSON.JSON_ERROR = JsonConvert.DeserializeObject(Of JSON.JSON_ERROR)(RSPNS)
                ' detail holds the service's error code, which the caller receives in place of a
                ' token.
                Return objJsonT.response.[error].detail
            Else
                ' The value of the AUTHTOKEN line is the token. Otherwise the body is read as the
                ' error JSON. Callers therefore get either a token or an error code, both as a
                ' plain string, and must tell them apart.
                Return (System.Text.RegularExpressions.Regex.Match(RSPNS, "AUTHTOKEN=(\w+)").Groups(1).Value)
            End If


        End Function


        ''' <summary>
        ''' Builds, but does not request, the sign-in URL to open in a browser: the account server
        ''' path plus a query of the service name and response style.
        ''' </summary>
        Public Shared Function Get_GenerateAuthToken_FromBrowser() As String

            Dim DefaultParams As String = OAuth.API_URL & OAuth.API_URL_AccountServer & "/" & OAuth.API_URL_AuthToken

            ' Z.ResponseStyle.Xml.ToString() puts the enum member's name into the query as the
            ' response value.
            Dim AllParams As New Dictionary(Of String, String) From {{OAuth.API_ECHO_servicename, OAuth.API_servicename},
            {OAuth.API_response, Z.ResponseStyle.Xml.ToString()}}

            ' QueryStr turns the two pairs into the query part; no access token or credentials are
            ' added to the URL.
            Dim FinalURL As String = DefaultParams & ZhOutilities.QueryStr(AllParams)
            Return FinalURL

        End Function

    End Class

End Namespace
