' Sends move and trash requests for nodes to a JSON web API and turns the replies into result
' objects or exceptions. MoveFile calls MoveFileFolder, and MoveFolder hands its work to another
' MoveFolder overload. MoveFileFolder and ListTrash both build a new HttpClient for each call,
' using the class's shared authToken and APIbase. Each reads the whole response body and parses it
' into the result type before checking the status, so a failed call can still pass the server's
' error message to ExceptionCls.CreateException. A successful result also keeps the raw reply as a
' parsed JToken in its JSON property.
Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.IO
Imports System.Text
Imports PrilaTec.JSON
Imports Newtonsoft.Json.Linq
Imports System.Net
Imports System.Net.Http.Formatting
Imports System.Threading
Imports System.Net.Http.Headers

Partial Public Class DClient
    Implements IClient

#Region "Move and Copy"

#Region "Folder"


    ''' <summary>
    ''' Move a Folder
    ''' </summary>
    ''' <param name="SourceFolderID">ID of the Folder to move</param>
    ''' <param name="ParentFolderID">ID of the TargetFolder</param>
    ''' <returns>Object of JSON_FolderMetadata upon success</returns>
    Public Async Function MoveFolder(SourceFolderID As Integer, ParentFolderID As Integer, FolderName As String, Optional keepMetaData As Boolean? = Nothing) As Task(Of JSON_FolderMetadata) Implements IClient.MoveFolder

        ' Folders and files use the same move request, so this only forwards to MoveFolder(String, ...).
        Dim ourReturn As JSON_FolderMetadata = Await MoveFolder(CStr(SourceFolderID), ParentFolderID, FolderName, keepMetaData)

        ' Returns the overload's result as it is; any exception from that call passes straight to
        ' the caller.
        Return ourReturn

    End Function
#End Region


#Region "File"


    ''' <summary>
    ''' Move a File
    ''' </summary>
    ''' <param name="SourceID">ID of the File to move</param>
    ''' <param name="ParentFolderID">ID of the TargetFolder</param>
    ''' <returns>Object of JSON_FileFolderMetadata upon success</returns>
    Public Async Function MoveFile(SourceID As Integer, ParentFolderID As Integer, FileName As String, Optional keepMetaData As Boolean? = Nothing) As Task(Of JSON_FileFolderMetadata)

        ' All arguments are passed on unchanged, so MoveFileFolder decides the request, the result
        ' and any exception.
        Dim ourReturn As JSON_FileFolderMetadata = Await MoveFileFolder(SourceID, ParentFolderID, FileName, keepMetaData)

        Return ourReturn

    End Function
#End Region


#Region "New File - normal copy operations"


    ''' <summary>
    ''' Sends a POST to the address built from CONST_V4.apiNodeSingle_Copy and the target folder ID,
    ''' with SourceID and ChosenName as the only item in the body.
    ''' </summary>
    Public Async Function MoveFileFolder(SourceID As Integer, ParentFolderID As Integer, ChosenName As String, Optional keepMetaData As Boolean? = Nothing) As Task(Of JSON_FileFolderMetadata)
        ' ServicePointManager is process-wide, so this limits every later connection in the
        ' process to TLS 1.2, not just this request.
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

        Using client As New HttpClient


            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
            ' The request depends on the authToken field, so a valid session token must already be
            ' set before this is called.
            client.DefaultRequestHeaders.Add("X-SDS-Auth-Token", authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("csSDK_V4")
            ' ConnectionClose is set together with a new client per call, so connections are not
            ' reused between calls.
            client.DefaultRequestHeaders.ConnectionClose = True
            ' With no timeout, a call that gets no reply waits until the connection itself fails.
            client.Timeout = Timeout.InfiniteTimeSpan

            Dim request As New HttpRequestMessage

            request.Method = HttpMethod.Post
            request.RequestUri = New Uri(APIbase & String.Format(CONST_V4.apiNodeSingle_Copy, ParentFolderID))


            ' Only when keepMetaData has a value is OverwriteFlag set, to its text form "True" or
            ' "False"; otherwise it stays Nothing.
            Dim thisObjectToMove As New MoveRequest With {
                .Items = New List(Of MoveFileItem) From {New MoveFileItem With {.id = SourceID, .name = ChosenName}},
                .OverwriteFlag = If(keepMetaData.HasValue, keepMetaData.ToString(), Nothing)
            }

            request.Content = New StringContent(JsonConvert.SerializeObject(thisObjectToMove), Encoding.UTF8, "application/json")

            With Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                Using responseContent As HttpContent = .Content

                    Dim json As String = Await (responseContent.ReadAsStringAsync())
                    ' The body is parsed before the status is checked, so _ErrorMessage can be
                    ' read on the failure branch.
                    Dim NewCopy = JsonConvert.DeserializeObject(Of JSON_FileFolderMetadata)(json)

                    ' Only 200 and 201 count as success here; any other code, including other 2xx
                    ' codes, goes to the exception branch.
                    If .StatusCode = HttpStatusCode.OK OrElse .StatusCode = HttpStatusCode.Created Then
                        NewCopy.JSON = JToken.Parse(json)
                        NewCopy.Success = True
                        Return NewCopy
                    Else
                        ' The status code is passed as an Integer, while ListTrash passes it as
                        ' text.
                        Throw ExceptionCls.CreateException(NewCopy._ErrorMessage, CType(.StatusCode, Integer))
                    End If

                End Using

            End With

        End Using

    End Function
#End Region

#End Region


#Region "Trashcan"

    ''' <summary>
    ''' Sends a delete request for the Trashcan of the given node
    ''' </summary>
    ''' <returns>List of trashed Files or folders upon success</returns>
    Public Async Function ListTrash(NodeID As Integer) As Task(Of JSON_ListTrashedFilesFolders)
        ' Calls the same process-wide TLS 1.2 setting as MoveFileFolder.
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

        Using client As New HttpClient


            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
            client.DefaultRequestHeaders.Add("X-SDS-Auth-Token", authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("csSDK_V4")
            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = Timeout.InfiniteTimeSpan

            Dim request As New HttpRequestMessage

            ' Sends a DELETE to the CONST_V4.apiTrash address for NodeID and returns the parsed
            ' reply.
            request.Method = HttpMethod.Delete
            request.RequestUri = New Uri(APIbase & String.Format(CONST_V4.apiTrash, NodeID))

            With Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                Using responseContent As HttpContent = .Content

                    Dim json As String = Await (responseContent.ReadAsStringAsync())
                    Dim UploadResult = JsonConvert.DeserializeObject(Of JSON_ListTrashedFilesFolders)(json)
                    ' Unlike MoveFileFolder, this accepts any 2xx code and does not set a Success
                    ' flag on the result.
                    If .IsSuccessStatusCode Then
                        UploadResult.JSON = JToken.Parse(json)
                        Return UploadResult
                    Else
                        Throw ExceptionCls.CreateException(UploadResult._ErrorMessage, CStr(CInt(.StatusCode)))

                    End If

                End Using
            End With

        End Using

    End Function

#End Region


End Class
