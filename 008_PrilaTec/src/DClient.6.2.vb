' Talks to a REST service over HttpClient as the DClient side of IClient: it lists the nodes of a
' room or folder, deletes one or several files and updates one file attribute. Each method with a
' body builds its own HttpClient with a JSON Accept header, the authToken in X-Sds-Auth-Token, a
' fixed user agent, no keep-alive and no timeout, sends one request against APIbase and reads the
' whole reply as text. Success is decided by status code alone: 200 for listing, 204 for file
' changes. Any other code deserializes the body and throws through ExceptionCls.CreateException
' with its error message and status. The listing overloads, the folder ones included, all end in
' the parameterized RootListFiles.
Option Explicit On

Imports System.IO.Path
Imports System.Text
Imports PrilaTec.Auth
Imports PrilaTec.CurlEnums
Imports PrilaTec.HelperClasses
Imports PrilaTec.JSON
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Threading
Imports System.Net.Http.Formatting
Imports System.Threading.Thread
Imports System.Text.RegularExpressions
Imports System.Net
Imports PrilaTec.Ex
Imports PrilaTec.JSON.JSON_Structure
Imports PrilaTec.R51

Partial Public Class DClient
    Implements IClient

#Region " VarApi "

#End Region

#Region " Root "

    ''' <summary>
    ''' Lists nodes with a GET on /nodes, passing every filter as a query-string entry. The reply
    ''' becomes a JSON_ListRoot, which also carries the parsed JToken on success. limit defaults to
    ''' 500 here, so callers that leave it out, such as the other overloads and FoldersGetParentId,
    ''' get at most that page size per request unless the server caps it lower.
    ''' </summary>
    Public Async Function RootListFiles(Optional roomID As Integer? = Nothing,
                                        Optional rec As Boolean? = Nothing,
                                        Optional direction As Boolean? = Nothing,
                                        Optional parentName As String = Nothing,
                                        Optional sortDesc As Boolean? = Nothing,
                                        Optional sortBy As String = Nothing,
                                        Optional [search] As String = Nothing,
                                        Optional filter As String = Nothing,
                                        Optional offset As Integer? = Nothing,
                                        Optional limit As Integer? = 500) As Task(Of JSON_ListRoot) Implements IClient.RootListFiles

        ' ServicePointManager.SecurityProtocol is process-wide, so this assignment also affects
        ' connections opened elsewhere in the process after it runs. It is set before the
        ' HttpClient exists so this request negotiates TLS 1.2.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        ' Keys are fixed and distinct, so Add cannot hit a duplicate key. Unset optional arguments
        ' go in as Nothing values, and AsQueryString decides how they appear in the URL.
        Dim par As New Dictionary(Of String, String)
        par.Add("roomId", roomID?.ToString())
        par.Add("parentName", parentName)
        par.Add("rec", rec?.ToString())
        par.Add("filter", filter)
        par.Add("offset", offset?.ToString())
        par.Add("limit", limit?.ToString())
        ' With sortBy "name" and sortDesc left unset this yields "name:asc". With sortDesc set,
        ' the Boolean's text follows the colon, e.g. "name:True". If sortBy is Nothing, no sort
        ' value is produced, whatever sortDesc holds.
        par.Add("sort", If(sortBy Is Nothing, Nothing, sortBy & ":" & If(sortDesc.HasValue, sortDesc.ToString(), "asc")))

        ' A new client per call, disposed at End Using, means no headers or connections are shared
        ' between calls. ConnectionClose also stops the connection from being reused.
        Using client As New HttpClient()

            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
            client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("Renrara SDK C# Winform")
            client.DefaultRequestHeaders.ConnectionClose = True
            ' With an infinite timeout and no cancellation token, the await below completes only
            ' when the server answers or the connection fails.
            client.Timeout = Timeout.InfiniteTimeSpan

            Dim request As New HttpRequestMessage
            request.Method = HttpMethod.Get
            request.RequestUri = New Uri(APIbase & "/nodes" & par.AsQueryString)

            ' ConfigureAwait(False) means the code after this await need not resume on the
            ' caller's synchronization context, so nothing below may touch UI controls.
            ' ResponseContentRead buffers the whole body before SendAsync completes.
            Dim response = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            Using HttpContent = response.Content

                Dim Result = Await HttpContent.ReadAsStringAsync

                ' The body is deserialized before the status check so the same object can supply
                ' _ErrorMessage on failure. Ignoring missing members lets an error body that lacks
                ' the listing fields still map onto JSON_ListRoot.
                Dim JSON_Resp = JsonConvert.DeserializeObject(Of JSON_ListRoot)(Result, New JsonSerializerSettings With {.MissingMemberHandling = MissingMemberHandling.Ignore})

                ' Only 200 returns a result. Every other status, other 2xx codes included, falls
                ' through to the exception.
                If response.StatusCode = HttpStatusCode.OK Then
                    JSON_Resp.JSON = JToken.Parse(Result)
                    Return JSON_Resp
                End If

                ' The thrown exception is built from the deserialized error message and the HTTP
                ' status code. The response content is disposed by the enclosing Using as the
                ' exception leaves it.
                Throw ExceptionCls.CreateException(JSON_Resp._ErrorMessage,
                                                   response.StatusCode)

            End Using
        End Using
    End Function

    ''' <summary>
    ''' Lists the given room by its id and passes its name as parentName, with all other filters at
    ''' their defaults.
    ''' </summary>
    Public Async Function RootListFiles(roomLocaltion As JSON_RoomInfo) As Task(Of JSON_ListRoot) Implements IClient.RootListFiles
        Return Await RootListFiles(roomID:=roomLocaltion.id, parentName:=roomLocaltion.name)
    End Function

    ''' <summary>
    ''' Lists the room named by connData.RoomID. Every other filter is left unset and limit stays
    ''' 500.
    ''' </summary>
    Public Async Function RootListFiles(connData As ConnectionData, Optional first As Boolean = False) As Task(Of JSON_ListRoot) Implements IClient.RootListFiles
        Return Await RootListFiles(roomID:=connData.RoomID)
    End Function

#End Region

#Region " RoomsApi "

    Public Async Function RoomsCreate(name As String, Optional parentId As Integer? = Nothing,
                                      Optional classification As Integer? = Nothing,
                                      Optional quota As Long? = Nothing,
                                      Optional recycleBinRetentionPeriod As Integer? = Nothing,
                                      Optional quotaWarningThreshold As Double? = Nothing,
                                      Optional quotaWarningFrequency As Integer? = Nothing) As Task(Of JSON_RoomInfo) Implements IClient.RoomsCreate
    End Function

    Public Async Function RoomsGetById(roomId As Integer?) As Task(Of JSON_RoomInfo) Implements IClient.RoomsGetById
    End Function

    Public Async Function RoomsGetPath(roomId As Integer?) As Task(Of JSON_Path) Implements IClient.RoomsGetPath
    End Function

    Public Async Function RoomsUndelete(roomId As Integer?, Optional parentId As Integer? = Nothing) As Task(Of JSON_RoomInfo) Implements IClient.RoomsUndelete
    End Function

    Public Async Function RoomsUpdate(roomId As Integer?, Optional name As String = Nothing,
                                      Optional classification As Integer? = Nothing,
                                      Optional quota As Long? = Nothing,
                                      Optional recycleBinRetentionPeriod As Integer? = Nothing,
                                      Optional quotaWarningFrequency As Integer? = Nothing,
                                      Optional quotaWarningThreshold As Double? = Nothing) As Task(Of JSON_RoomInfo) Implements IClient.RoomsUpdate
    End Function

#End Region

#Region " Fav "

    Public Async Function FavGetRoomsFavs() As Task(Of JSON_RoomFav) Implements IClient.FavGetRoomsFavs
    End Function

#End Region

#Region " Files "

    Public Async Function PlaybackFile(fileId As Integer?, sharePassword As String) As Task(Of Object) Implements IClient.PlaybackFile
    End Function

    Public Async Function FilesCopy(fileId As Integer?, targetId As Integer?) As Task(Of JSON_FileCopy) Implements IClient.FilesCopy
    End Function

    ''' <summary>
    ''' Deletes one file with a DELETE on /nodes/files/{fileId}, and sends value in a JSON body
    ''' alongside the request. A 204 reply returns a new JSON_DeleteFile with Success set and no
    ''' JSON attached. Every other status, 200 included, deserializes the body and throws.
    ''' </summary>
    Public Async Function FilesDeleteFile(fileId As Integer?, value As Boolean) As Task(Of JSON_DeleteFile) Implements IClient.FilesDeleteFile
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client As New HttpClient()

            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
            client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("Renrara SDK C# Winform")
            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = Timeout.InfiniteTimeSpan

            Dim request As New HttpRequestMessage
            request.Method = HttpMethod.Delete
            request.RequestUri = New Uri(APIbase & $"/nodes/files/{fileId}")
            ' The JSON body is attached to the DELETE request itself rather than sent as query
            ' parameters.
            Dim con As New VZ With {.G = value}

            Dim PostBody = JsonConvert.SerializeObject(con)
            Dim requestContent As HttpContent = New StringContent(PostBody, Encoding.UTF8, "application/json")

            request.Content = requestContent

            Dim response = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            Using HttpContent = response.Content

                Dim Result = Await HttpContent.ReadAsStringAsync

                ' The body has already been read here even on 204, where it is usually empty, and
                ' it is not parsed on this path.
                If response.StatusCode = HttpStatusCode.NoContent Then
                    Return New JSON_DeleteFile With {.Success = True}
                End If

                Dim JSON_Resp = JsonConvert.DeserializeObject(Of JSON_DeleteFile)(Result)

                JSON_Resp.JSON = JToken.Parse(Result)

                JSON_Resp.Success = False
                ' JSON_Resp contributes only its _ErrorMessage to the exception. The object itself
                ' is not returned to the caller.
                Throw ExceptionCls.CreateException(JSON_Resp._ErrorMessage,
                                                   response.StatusCode)

            End Using
        End Using
    End Function

    ''' <summary>
    ''' Changes one attribute of a file with a PUT on /nodes/files/{fileId}. It has no Implements
    ''' clause, so it is reachable only through DClient and not through IClient. Success and failure
    ''' follow the same rule as FilesDeleteFile: only 204 returns, and anything else throws.
    ''' </summary>
    Public Async Function FilesUpdate(fileId As Integer?, key As String, value As String) As Task(Of JSON_DeleteFile)
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client As New HttpClient()

            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
            client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("Renrara SDK C# Winform")
            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = Timeout.InfiniteTimeSpan

            Dim request As New HttpRequestMessage
            request.Method = HttpMethod.Put
            request.RequestUri = New Uri(APIbase & $"/nodes/files/{fileId}")

            ' The single key/value pair is wrapped in a one-element list, so each call sends
            ' exactly one attribute.
            Dim con As New QZ With {.G = New List(Of JZ) From {New JZ With {.T = key, .X = value}}}

            Dim PostBody = JsonConvert.SerializeObject(con)
            Dim requestContent As HttpContent = New StringContent(PostBody, Encoding.UTF8, "application/json")

            request.Content = requestContent

            Dim response = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            Using HttpContent = response.Content

                Dim Result = Await HttpContent.ReadAsStringAsync

                ' The 204 result reuses the JSON_DeleteFile type and only reports Success. The
                ' server returns no updated file data on this path.
                If response.StatusCode = HttpStatusCode.NoContent Then
                    Return New JSON_DeleteFile With {.Success = True}
                End If

                Dim JSON_Resp = JsonConvert.DeserializeObject(Of JSON_DeleteFile)(Result)

                JSON_Resp.JSON = JToken.Parse(Result)

                JSON_Resp.Success = False
                Throw ExceptionCls.CreateException(JSON_Resp._ErrorMessage,
                                                   response.StatusCode)

            End Using
        End Using
    End Function

    ''' <summary>
    ''' Deletes several files in one PUT on /nodes/files/delete whose body lists their ids. It does
    ''' not set ServicePointManager.SecurityProtocol itself, so it uses whatever protocol the
    ''' process currently has.
    ''' </summary>
    Public Async Function FilesDeleteMultipleFiles(fileIds As List(Of Integer)) As Task(Of JSON_DeleteFile) Implements IClient.FilesDeleteMultipleFiles
        Using client As New HttpClient()

            client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
            client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", authToken)
            client.DefaultRequestHeaders.UserAgent.ParseAdd("Renrara SDK C# Winform")
            client.DefaultRequestHeaders.ConnectionClose = True
            client.Timeout = Timeout.InfiniteTimeSpan
            ' Unlike the single-file methods, the request message is in a Using block, so it and
            ' its content are disposed when the method leaves, whether it returns or throws.
            Using request As New HttpRequestMessage
                request.Method = HttpMethod.Put
                request.RequestUri = New Uri(APIbase & "/nodes/files/delete")

                Dim delJSON As New JSON_DeleteFile_Out
                delJSON.fileIds = New List(Of Integer)
                ' The ids are copied into a new list, so later changes to the caller's list do not
                ' alter the body. An empty list sends an empty array, and a Nothing list makes
                ' AddRange throw before any request is sent.
                delJSON.fileIds.AddRange(fileIds)

                Dim PostBody = JsonConvert.SerializeObject(delJSON)
                Dim requestContent As HttpContent = New StringContent(PostBody, Encoding.UTF8, "application/json")

                request.Content = requestContent

                Dim response = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                Dim HttpContent = response.Content

                Dim Result = Await HttpContent.ReadAsStringAsync
                ' The raw reply is stored before the status check, so mLastResult holds the
                ' server's text after both success and failure.
                mLastResult = Result

                ' As with single deletes, only 204 counts as success, and any other status ends in
                ' the exception below.
                If response.StatusCode = HttpStatusCode.NoContent Then
                    Return New JSON_DeleteFile With {.Success = True}
                End If

                Dim JSON_Resp = JsonConvert.DeserializeObject(Of JSON_DeleteFile)(Result)

                JSON_Resp.JSON = JToken.Parse(Result)


                JSON_Resp.Success = False
                Throw ExceptionCls.CreateException(JSON_Resp._ErrorMessage,
                                                   response.StatusCode)

            End Using
        End Using
    End Function

    Public Async Function FilesDisableVersion(fileId As Integer?, version As Integer?) As Task(Of JSON_FileUpdate) Implements IClient.FilesDisableVersion
    End Function

    Public Async Function FilesEnableVersion(fileId As Integer? _
                                             ) As Task(Of JSON_FileUpdate) Implements IClient.FilesEnableVersion
    End Function

    Public Async Function FilesEnableServerSideEncryption(Optional fileId As Integer? = Nothing,
                                                          Optional classification As Integer? = Nothing,
                                                          Optional resolution As Object = Nothing) As Task(Of JSON_FileUpdate) Implements IClient.FilesEnableServerSideEncryption
    End Function

    Public Async Function FilesDisableServerSideEncryption(fileId As Integer? _
                                                           ) As Task(Of JSON_FileUpdate) Implements IClient.FilesDisableServerSideEncryption
    End Function

    Public Async Function FilesRestoreVersion(fileId As Integer?,
                                              version As Integer?) As Task(Of JSON_FileUpdate) Implements IClient.FilesRestoreVersion
    End Function

    Public Async Function FilesUpdateContent(fileId As Integer?,
                                             fileName As String,
                                             localFile As String) As Task(Of JSON_FileUpdate) Implements IClient.FilesUpdateContent
    End Function

    Public Function FilesUploadModify(fileId As Integer?, fileSize As Long?) As Task(Of JSON_File) Implements IClient.FilesUploadModify

    End Function

#End Region

#Region " Folder "

#Region "Folders - Create"

    ''' <summary>
    ''' The URL variables have to match. /nodes/folders?parentId=[1] should be used when creating a subfolder
    ''' </summary>
    ''' <param name="name"></param>
    ''' <param name="parentId"></param>
    ''' <param name="classification"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' No need to `Ex.ThrowIfNotAuthenticated(Me)` the function will throw a RequestException with "MissingToken" if its not properly...
    ''' authenticated.
    ''' </remarks>
    Public Async Function FoldersCreate(name As String,
                                        parentId As Integer,
                                        Optional classification As Integer? = Nothing) As Task(Of JSON_Folder) Implements IClient.FoldersCreate

    End Function

#End Region

#Region " Folders - Get"

#Region "FoldersGetParentId - Folder Children"

    ''' <summary>
    ''' Lists the children of connData.ParentId through the parameterized overload.
    ''' </summary>
    Public Async Function FoldersGetParentId(connData As ConnectionData, Optional first As Boolean = False) As Task(Of JSON_ListRoot) _
    Implements IClient.FoldersGetParentId
        Return Await FoldersGetParentId(connData.ParentId)
    End Function


    ''' <summary>
    ''' /nodes/folders?parentId=[1] should be used when creating a subfolder
    ''' </summary>
    ''' <param name="parentId"></param>
    ''' <param name="rec"></param>
    ''' <param name="direction"></param>
    ''' <param name="sortDesc"></param>
    ''' <param name="sortBy"></param>
    ''' <param name="search"></param>
    ''' <param name="filter"></param>
    ''' <param name="offset"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Async Function FoldersGetParentId(parentId As Integer?,
                                             Optional rec As Boolean? = Nothing,
                                             Optional direction As Boolean? = Nothing,
                                             Optional sortDesc As Boolean? = Nothing,
                                             Optional sortBy As String = Nothing,
                                             Optional [search] As String = Nothing,
                                             Optional filter As String = Nothing,
                                             Optional offset As Integer? = Nothing) As Task(Of JSON_ListRoot) Implements IClient.FoldersGetParentId
        ' parentId is passed as roomID, so folder children come from the same /nodes listing as
        ' rooms, with limit left at 500 and parentName unset.
        Return Await RootListFiles(roomID:=parentId, rec:=rec, direction:=direction, sortDesc:=sortDesc, sortBy:=sortBy, [search]:=[search], filter:=filter, offset:=offset)
    End Function

#End Region
#End Region

#End Region

#Region " Rooms "


#End Region

#Region " User "

    Public Async Function UserProfileChange(level As EncryptionLevel) As Task(Of JSON_Profile) Implements IClient.UserProfileChange
    End Function

    Public Async Function UserProfileGet() As Task(Of JSON_Profile) Implements IClient.UserProfileGet
    End Function

#End Region


End Class
