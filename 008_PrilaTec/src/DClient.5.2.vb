' Sends room and file edit requests to a REST service and turns its JSON replies into metadata
' objects or exceptions. Each method sets TLS 1.2, builds its own HttpClient carrying the token
' from authToken, sends one request to APIbase plus a path, and buffers the whole reply as a
' string. An expected status (200, 201 or 204, depending on the call) yields a result; any other
' status becomes an exception from ExceptionCls.CreateException built from the parsed
' _ErrorMessage and the status code. authToken and APIbase must be set before any call.
Imports System.Net.Http
Imports System.Net
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class DClient
    Implements IClient

#Region "Create Upload Shares"

    ''' <summary>
    ''' Sends a PUT to the file edit path for FileID with a body holding only the new
    ''' classification, and returns the updated file metadata when the reply is 200 OK.
    ''' </summary>
    Public Async Function ChangeFileClassification(ByVal FileID As Integer, ByVal Classification As Long) As Task(Of JSON.JSON_FileMetadata)
        ' Assigning SecurityProtocol replaces the protocol set for the whole process, so every
        ' later connection, not just this one, is limited to TLS 1.2.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using Client As New HttpClient
            Client.DefaultRequestHeaders.Accept.Add(New Headers.MediaTypeWithQualityHeaderValue("application/json"))
            ' The service reads the session token from this header; authToken is not checked here,
            ' so a missing value only shows up through the status handling below.
            Client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", Me.authToken)
            Client.DefaultRequestHeaders.UserAgent.ParseAdd("SOLNENEX in VB.Net")
            ' Closing the connection after each reply matches the per-call client, which is
            ' disposed when the Using block ends.
            Client.DefaultRequestHeaders.ConnectionClose = True
            ' With no timeout, a server that never answers leaves the returned task pending
            ' indefinitely.
            Client.Timeout = System.Threading.Timeout.InfiniteTimeSpan

            Dim Request As New Http.HttpRequestMessage
            Request.Method = HttpMethod.Put
            Request.RequestUri = New Uri(Me.APIbase & String.Format(apiEditFile, FileID))
            'Prepare JSON ChangeFileClassificationOptions
            Dim body As New ChangeFileClassificationOptions
            ' The Long is narrowed to Integer before becoming text, so 2 is sent as "2", while a
            ' value beyond the Int32 range throws OverflowException before any request is made.
            body.classification = CStr(CInt(Classification))
            Dim parameter As Object = body
            Dim ClassificationJSON As String = JsonConvert.SerializeObject(parameter)
            Request.Content = New StringContent(ClassificationJSON, System.Text.Encoding.UTF8, "application/json")

            ' ResponseContentRead makes SendAsync complete only after the whole body is buffered,
            ' so the read below takes it from memory.
            Dim Response As Http.HttpResponseMessage = Await Client.SendAsync(Request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            Using ResponseContent As Http.HttpContent = Response.Content
                Dim ResultStream As String = Await ResponseContent.ReadAsStringAsync
                ' The body is deserialized before the status is checked, so the same object
                ' supplies either the metadata or the _ErrorMessage for the exception.
                Dim fileSDK As JSON.JSON_FileMetadata = JsonConvert.DeserializeObject(Of JSON.JSON_FileMetadata)(ResultStream)
                If Response.StatusCode = HttpStatusCode.OK Then
                    ' Keeping the parsed JToken lets callers reach reply fields that the typed
                    ' class does not map.
                    fileSDK.JSON = JToken.Parse(ResultStream)
                    Return fileSDK
                Else
                    ' Throwing inside the Using blocks still disposes the content and the client.
                    Throw ExceptionCls.CreateException(fileSDK._ErrorMessage, Response.StatusCode)
                End If
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Creates a room under NodeID by POSTing a CreateRoomOptions body and returns the new room's
    ''' metadata when the service answers 201 Created.
    ''' </summary>
    Public Async Function CreateRoom(ByVal NodeID As Long, ByVal RoomName As String, Optional g As Boolean = True, Optional InheritPerms As Boolean = True, Optional rp As Boolean = False, Optional ContentInfo As Integer = 0, Optional ExpDate As Date? = Nothing, Optional Quota As Integer? = Nothing) As Task(Of JSON.JSON_RoomMetadata)
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using Client As New HttpClient
            'Contributor , Content = JSON{"parentId"=int, "name": String, "inheritPermissions": bool, "adminIds": user_ids,"notifyCreator": bool,users": [ {id: user_id, accessLevel: ["create_change_delete", "read", "manage"], notify: bool},...],"classification": int, "recycleBinEnabled": bool,"expiration": {enableExpiration: bool,expireAt: date },"mediaExpiration": Integer,"quotaBytes": Long, "cascadeAccess": bool,"houseRules": *HouseRulesContent* }
            'EXT-Contributor , Content = JSON{"parentId"=int, "name": String, "inheritPermissions": bool, "notifyUsers": bool, "emailAddresses": "String"}
            ' EncPass = String, "expiration": {..,"enableUploadExpiration": bool},"users": [ {id: user_id, accessLevel: ["create_change_delete", "read", "manage"], notify: bool},...]
            Client.DefaultRequestHeaders.Accept.Add(New Headers.MediaTypeWithQualityHeaderValue("application/json"))
            Client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", Me.authToken)
            Client.DefaultRequestHeaders.UserAgent.ParseAdd("SOLNENEX in VB.Net")
            Client.DefaultRequestHeaders.ConnectionClose = True
            Client.Timeout = System.Threading.Timeout.InfiniteTimeSpan

            Dim Request As New Http.HttpRequestMessage
            Request.Method = HttpMethod.Post
            Request.RequestUri = New Uri(APIbase & apiCreateUpload)
            'Prepare JSON CreateRoomOptions
            Dim r As New CreateRoomOptions
            ' NodeID is narrowed to Integer, so an ID outside the Int32 range throws
            ' OverflowException before anything is sent.
            r.parentId = CInt(NodeID)
            r.name = RoomName
            r.inheritPermissions = True
            Dim lp As New List(Of Integer)
            ' The classification goes out as a one-element list holding ContentInfo; for example,
            ' the default 0 becomes [0].
            lp.Add(ContentInfo)
            r.classification = lp
            r.recycleBinEnabled = True
            r.cascadeAccess = False
            r.houseRules = ""
            r.adminIds = Nothing
            r.mediaExpiration = 0
            r.quotaBytes = 9999
            Dim parameter As Object = r
            Dim NewFolderJSON As String = JsonConvert.SerializeObject(parameter)

            Request.Content = New StringContent(NewFolderJSON, System.Text.Encoding.UTF8, "application/json")
            Dim Response As Http.HttpResponseMessage = Await Client.SendAsync(Request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            Using ResponseContent As Http.HttpContent = Response.Content
                Dim ResultStream As String = Await ResponseContent.ReadAsStringAsync
                Dim newfolderSDK As JSON.JSON_RoomMetadata = JsonConvert.DeserializeObject(Of JSON.JSON_RoomMetadata)(ResultStream)
                ' Creation is reported by 201 Created rather than 200, so a 200 reply here is
                ' handled as an error.
                Dim NewRoomSuccess As Boolean = (Response.StatusCode = HttpStatusCode.Created)
                If NewRoomSuccess Then
                    newfolderSDK.JSON = JToken.Parse(ResultStream)
                    Return newfolderSDK
                Else
                    Throw ExceptionCls.CreateException(newfolderSDK._ErrorMessage, Response.StatusCode)
                End If
            End Using
        End Using
    End Function


    ''' <summary>
    ''' Updates a room through a PUT to the room edit path for RoomID, sending only the fields that
    ''' were given, and returns the room metadata on 200 OK.
    ''' </summary>
    Public Async Function EditRoom(ByVal RoomID As String, Optional RoomName As String = Nothing, Optional ContentInfo As String = Nothing, Optional quota As Integer? = Nothing) As Task(Of JSON.JSON_RoomMetadata)
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using Client As New HttpClient
            Client.DefaultRequestHeaders.Accept.Add(New Headers.MediaTypeWithQualityHeaderValue("application/json"))
            Client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", Me.authToken)
            Client.DefaultRequestHeaders.UserAgent.ParseAdd("SOLNENEX in VB.Net")
            Client.DefaultRequestHeaders.ConnectionClose = True
            Client.Timeout = System.Threading.Timeout.InfiniteTimeSpan

            Dim Request As New Http.HttpRequestMessage
            Request.Method = HttpMethod.Put
            Request.RequestUri = New Uri(Me.APIbase & String.Format(apiEditRoom, RoomID))
            ' make sure that an update call only includes thos properties that actually should be updated in targeted node! Otherwise unwanted data loss
            Dim body As New EditRoomOptions
            ' An empty string counts as no name, so a room name cannot be cleared through this
            ' call.
            If Not String.IsNullOrEmpty(RoomName) Then body.name = RoomName
            If quota.HasValue Then
                ' When quota has a value, for example 500, quotaBytes is set to 500; otherwise the
                ' field is left unset on body.
                Dim PlainText As Integer = quota.Value
                body.quotaBytes = PlainText
            End If

            Dim parameter As Object = body
            Dim NewFolderJSON As String = JsonConvert.SerializeObject(parameter)
            Request.Content = New StringContent(NewFolderJSON, System.Text.Encoding.UTF8, "application/json")

            Dim Response As Http.HttpResponseMessage = Await Client.SendAsync(Request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            Using ResponseContent As Http.HttpContent = Response.Content

                Dim ResultStream As String = Await ResponseContent.ReadAsStringAsync
                Dim newfolderSDK As JSON.JSON_RoomMetadata = JsonConvert.DeserializeObject(Of JSON.JSON_RoomMetadata)(ResultStream)
                ' Edits succeed only with 200 OK; any other status, including 201 or 204, goes to
                ' the exception branch.
                If Response.StatusCode = HttpStatusCode.OK Then
                    newfolderSDK.JSON = JToken.Parse(ResultStream)
                    Return newfolderSDK
                Else
                    Throw ExceptionCls.CreateException(newfolderSDK._ErrorMessage, Response.StatusCode)
                End If
            End Using
        End Using
    End Function

    '
    ' DELETE ROOMS
    Public Async Function DeleteRoom(ByVal RoomID As Integer, ByVal ShareID As Integer) As Task(Of JSON.JSON_DeleteFile)
        ' Sends a DELETE to the room path for RoomID with a body naming ShareID as the share to
        ' delete, and reports success only on 204 No Content.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using Client As New HttpClient
            Client.DefaultRequestHeaders.Accept.Add(New Headers.MediaTypeWithQualityHeaderValue("application/json"))
            Client.DefaultRequestHeaders.Add("X-Sds-Auth-Token", Me.authToken)
            Client.DefaultRequestHeaders.UserAgent.ParseAdd("SOLNENEX in VB.Net")
            Client.DefaultRequestHeaders.ConnectionClose = True
            Client.Timeout = System.Threading.Timeout.InfiniteTimeSpan

            Dim Request As New Http.HttpRequestMessage
            Request.Method = HttpMethod.Delete
            Request.RequestUri = New Uri(Me.APIbase & String.Format(apiDeleteRoom, RoomID))
            ' The list always holds exactly one ID here; for example, ShareID 42 gives
            ' deleteShareIds [42].
            Dim parameter As New DeleteSharesOptions
            parameter.deleteShareIds = New List(Of Integer)
            parameter.deleteShareIds.Add(ShareID)
            Dim NewFolderJSON As String = JsonConvert.SerializeObject(parameter)
            Request.Content = New StringContent(NewFolderJSON, System.Text.Encoding.UTF8, "application/json")

            Dim Response As Http.HttpResponseMessage = Await Client.SendAsync(Request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            Using ResponseContent As Http.HttpContent = Response.Content

                Dim ResultStream As String = Await ResponseContent.ReadAsStringAsync
                ' A 204 reply has no body, so the success result is built without parsing, and the
                ' string read above goes unused in this branch.
                If Response.StatusCode = HttpStatusCode.NoContent Then
                    Dim newfolderSDK As New JSON.JSON_DeleteFile
                    newfolderSDK.Success = True
                    Return newfolderSDK
                Else
                    ' On failure the body is parsed both as typed data and as a JToken, and
                    ' Success is set to False before the exception is thrown, so this object never
                    ' reaches the caller.
                    Dim newfolderSDK As JSON.JSON_DeleteFile = JsonConvert.DeserializeObject(Of JSON.JSON_DeleteFile)(ResultStream)
                    newfolderSDK.JSON = JToken.Parse(ResultStream)
                    newfolderSDK.Success = False
                    Throw ExceptionCls.CreateException(newfolderSDK._ErrorMessage, Response.StatusCode)
                End If
            End Using
        End Using
    End Function

#End Region

End Class
