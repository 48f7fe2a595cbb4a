Imports System.IO
Imports System.Net.Http
Imports System.Threading
Imports Newtonsoft.Json

' The entry points DClient builds: each keeps the token and mode of its client. Each one's
' DestinationType keeps path = 0, id = 1 and rev = 2 as DClient's does.

Partial Public Class List
    Inherits DBXbase

    Public Enum DestinationType As Integer
        path = 0
        id = 1
        rev = 2
    End Enum

    Public Sub New(Token As String, Destination_Type As DestinationType)
        MyBase.New(Token, Destination_Type)
    End Sub
End Class

Partial Public Class General
    Inherits DBXbase

    Public Enum DestinationType As Integer
        path = 0
        id = 1
        rev = 2
    End Enum

    Public Sub New(Token As String, Destination_Type As DestinationType)
        MyBase.New(Token, Destination_Type)
    End Sub
End Class

''' <summary>
''' Links to items that anyone holding them can open.
''' </summary>
Public Class PublicUrls
    Inherits DBXbase
    Implements IPublicUrls

    Public Enum DestinationType As Integer
        path = 0
        id = 1
        rev = 2
    End Enum

    Public Sub New(Token As String, Destination_Type As DestinationType)
        MyBase.New(Token, Destination_Type)
    End Sub

    ''' <summary>
    ''' Creates a shared link for the file or folder at Path, readable by anyone holding it.
    ''' </summary>
    Public Async Function CreateSharedLink(Path As String) As Task(Of JSON.JSON_SharedLink) Implements IPublicUrls.CreateSharedLink
        Dim body As New Dictionary(Of String, Object) From {{"path", CheckPath(Path)}}
        Return Await PostRpc(Of JSON.JSON_SharedLink)(dropboxURL & "/2/sharing/create_shared_link_with_settings", body)
    End Function
End Class

''' <summary>
''' Sharing items with other users.
''' </summary>
Public Class Sharing
    Inherits DBXbase
    Implements ISharing

    Public Enum DestinationType As Integer
        path = 0
        id = 1
        rev = 2
    End Enum

    Public Sub New(Token As String, Destination_Type As DestinationType)
        MyBase.New(Token, Destination_Type)
    End Sub
End Class

''' <summary>
''' Uploading and downloading files.
''' </summary>
Public Class File
    Inherits DBXbase
    Implements IFile

    Public Enum DestinationType As Integer
        path = 0
        id = 1
        rev = 2
    End Enum

    Public Sub New(Token As String, Destination_Type As DestinationType)
        MyBase.New(Token, Destination_Type)
    End Sub

    ''' <summary>
    ''' Uploads the stream (up to 150 MB) as the file DestinationPath; an existing name gets a
    ''' number added. Reports the start and the end to ReportCls.
    ''' </summary>
    Public Async Function Upload(FileToUpload As Stream, DestinationPath As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional token As CancellationToken = Nothing) As Task(Of JSON.JSON_FileMetadata) Implements IFile.Upload
        Dim total As Long = If(FileToUpload.CanSeek, FileToUpload.Length - FileToUpload.Position, 0)
        ReportCls?.Report(New ReportStatus With {.TextStatus = "Uploading " & DestinationPath, .ProgressPercentage = "0", .BytesTransferred = "0", .TotalBytes = CStr(total)})
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Add("Authorization", "Bearer " & AccessToken)
            Dim arg As New Dictionary(Of String, Object) From {{"path", CheckPath(DestinationPath)}, {"mode", "add"}, {"autorename", True}, {"mute", False}}
            Dim req As New HttpRequestMessage(HttpMethod.Post, dropboxContentURL & "/2/files/upload")
            req.Headers.TryAddWithoutValidation("Dropbox-API-Arg", JsonConvert.SerializeObject(arg))
            req.Content = New StreamContent(FileToUpload)
            req.Content.Headers.ContentType = New Headers.MediaTypeHeaderValue("application/octet-stream")
            Using response As HttpResponseMessage = Await client.SendAsync(req, HttpCompletionOption.ResponseContentRead, token).ConfigureAwait(False)
                Dim text As String = Await response.Content.ReadAsStringAsync
                If Not response.IsSuccessStatusCode Then
                    ReportCls?.Report(New ReportStatus With {.TextStatus = text, .ProgressPercentage = "0", .BytesTransferred = "0", .TotalBytes = CStr(total), .Finished = True, .OperationStatus = response.StatusCode})
                    Throw ReadError(text, response.StatusCode)
                End If
                Dim result = JsonConvert.DeserializeObject(Of JSON.JSON_FileMetadata)(text)
                result.JSON = Newtonsoft.Json.Linq.JToken.Parse(text)
                ReportCls?.Report(New ReportStatus With {.TextStatus = "Uploaded " & result.name, .ProgressPercentage = "100", .BytesTransferred = CStr(total), .TotalBytes = CStr(total), .Finished = True, .OperationStatus = response.StatusCode})
                Return result
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Downloads the file at Path into memory and answers it from its start.
    ''' </summary>
    Public Async Function Download(Path As String, Optional token As CancellationToken = Nothing) As Task(Of Stream) Implements IFile.Download
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Add("Authorization", "Bearer " & AccessToken)
            Dim req As New HttpRequestMessage(HttpMethod.Post, dropboxContentURL & "/2/files/download")
            req.Headers.TryAddWithoutValidation("Dropbox-API-Arg", JsonConvert.SerializeObject(New Dictionary(Of String, Object) From {{"path", CheckPath(Path)}}))
            Using response As HttpResponseMessage = Await client.SendAsync(req, HttpCompletionOption.ResponseContentRead, token).ConfigureAwait(False)
                If Not response.IsSuccessStatusCode Then Throw ReadError(Await response.Content.ReadAsStringAsync, response.StatusCode)
                Dim ms As New MemoryStream(Await response.Content.ReadAsByteArrayAsync)
                Return ms
            End Using
        End Using
    End Function
End Class

''' <summary>
''' Creating, moving and deleting folders.
''' </summary>
Public Class Folder
    Inherits DBXbase
    Implements IFolder

    Public Enum DestinationType As Integer
        path = 0
        id = 1
        rev = 2
    End Enum

    Public Sub New(Token As String, Destination_Type As DestinationType)
        MyBase.New(Token, Destination_Type)
    End Sub

    ''' <summary>
    ''' Creates the folder at Path; with autorename a taken name gets a number added.
    ''' </summary>
    Public Async Function CreateFolder(Path As String, Optional autorename As Boolean = False) As Task(Of JSON.JSON_Metadata) Implements IFolder.CreateFolder
        Dim body As New Dictionary(Of String, Object) From {{"path", CheckPath(Path)}, {"autorename", autorename}}
        Return (Await PostRpc(Of JSON.JSON_MetadataResult)(HTTPS_API_dropbox_new_version & "create_folder_v2", body)).metadata
    End Function

    ''' <summary>
    ''' Moves (or renames) the file or folder FromPath to ToPath.
    ''' </summary>
    Public Async Function Move(FromPath As String, ToPath As String, Optional autorename As Boolean = False) As Task(Of JSON.JSON_Metadata) Implements IFolder.Move
        Dim body As New Dictionary(Of String, Object) From {{"from_path", CheckPath(FromPath)}, {"to_path", CheckPath(ToPath)}, {"autorename", autorename}}
        Return (Await PostRpc(Of JSON.JSON_MetadataResult)(HTTPS_API_dropbox_new_version & "move_v2", body)).metadata
    End Function

    ''' <summary>
    ''' Deletes the file or folder at Path with all it holds.
    ''' </summary>
    Public Async Function Delete(Path As String) As Task(Of JSON.JSON_Metadata) Implements IFolder.Delete
        Dim body As New Dictionary(Of String, Object) From {{"path", CheckPath(Path)}}
        Return (Await PostRpc(Of JSON.JSON_MetadataResult)(HTTPS_API_dropbox_new_version & "delete_v2", body)).metadata
    End Function
End Class
