' Copies files and folders through a remote HTTP JSON API. CopyFileFolder forwards to CopyFiles.
' CopyFiles posts a one-item copy request to the target folder, reads the reply as metadata, and
' returns it on 200 or 201. Any other status makes it throw. CopyFolder takes string IDs and
' passes them on as Long values.
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Threading
Imports PrilaTec.JSON

Partial Public Class DClient
    Implements IClient

    Public Async Function CopyFolder(SourceParentID As String, TargetParentID As String, FolderName As String, OverwriteMode As Boolean?) As Task(Of JSON_FolderMetadata)
        ' CLng throws if either ID is not a numeric string, so the request is never made.
        Return Await Me.CopyFolder(CLng(SourceParentID), CLng(TargetParentID), FolderName, OverwriteMode)
    End Function

    Public Async Function CopyFiles(FileSourceParentID As String, TargetParentID As String, FileName As String, Overwrite As Boolean?) As Task(Of JSON_FileFolderMetadata)
        ' This sets TLS 1.2 for the whole process, not only this client.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using hc = New HttpClient
            hc.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue(My.Resources.applicationjson))
            hc.DefaultRequestHeaders.Add(My.Resources.XSDSApikey, Me.authToken)
            hc.DefaultRequestHeaders.UserAgent.ParseAdd(My.Resources.SoftwareID)
            hc.DefaultRequestHeaders.ConnectionClose = True
            ' With no timeout, the call waits for the server however long the copy takes.
            hc.Timeout = Timeout.InfiniteTimeSpan

            Dim msg = New HttpRequestMessage
            msg.Method = HttpMethod.Post
            msg.RequestUri = New Uri(APIbase & String.Format(My.Resources.copyFilesMBFolder, TargetParentID))

            Dim request = New CopyRequest With {
                .Items = New List(Of CopyFileItem) From {New CopyFileItem With {.id = FileSourceParentID, .name = FileName}},
                .OverwriteFlag = If(Not Overwrite.HasValue, CType(Nothing, String), Overwrite.ToString)
                                }

            Dim requestJSON = JsonConvert.SerializeObject(request)
            msg.Content = New StringContent(requestJSON, Text.Encoding.UTF8, My.Resources.applicationjson)

            Dim resp As HttpResponseMessage = Await hc.SendAsync(msg, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
            Using cont As HttpContent = resp.Content
                Dim respString As String = Await cont.ReadAsStringAsync
                ' The body is deserialized before the status check, so error replies also fill
                ' _ErrorMessage for the exception.
                Dim json_filefoldermetadata As JSON_FileFolderMetadata = JsonConvert.DeserializeObject(Of JSON_FileFolderMetadata)(respString)

                If resp.StatusCode = Net.HttpStatusCode.OK OrElse resp.StatusCode = Net.HttpStatusCode.Created Then
                    ' Only successful replies keep the raw parsed JSON alongside the typed fields.
                    json_filefoldermetadata.JSON = JToken.Parse(respString)
                    json_filefoldermetadata.Success = True
                Else
                    Throw ExceptionCls.CreateException(json_filefoldermetadata._ErrorMessage, resp.StatusCode)
                End If
                Return json_filefoldermetadata

            End Using
        End Using
    End Function

    Public Async Function CopyFileFolder(SourceParentID As String, TargetParentID As String, FileFolderName As String, OverwriteMode As Boolean?) As Task(Of JSON_FileFolderMetadata)
        ' The name is passed as the file name, so folder copies follow the same file-copy request.
        Return Await Me.CopyFiles(SourceParentID, TargetParentID, FileFolderName, OverwriteMode)
    End Function

End Class
