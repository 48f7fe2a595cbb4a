' Wraps remote file operations as async HTTP calls: rename, move, trash, copy (single and
' multiple), delete, adding and removing mentions, and reading revision details. Each method sets
' TLS 1.2 process-wide and starts a parameter dictionary with the scope and auth token from
' ApiConstants. It appends the dictionary as a query string through ZhOutilities.QueryStr to an
' endpoint URL, sends the request with a new HttpClient and reads the whole body as a string. On a
' success status the body becomes a typed result that also carries the parsed raw token. On any
' other status ExceptionCls.CreateException is thrown with an error message and the status code.
Imports System.Net
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace PrireLor.ZohoDocsSDK
    Partial Public Class File
        Implements IFile


        ''' <summary>
        ''' Sends only FileName under FileIdKey and NewName under NewNameKey. The body is
        ''' deserialized before the status is checked, so the same JSON_RenameFile object supplies
        ''' the result on success and TheError on failure.
        ''' </summary>
        Public Async Function Rename(OwnerName As String, FolderName As String, FileName As String, NewName As String) As Task(Of JSON.JSON_RenameFile) Implements IFile.Rename

            ' SecurityProtocol is a process-wide setting. Assigning it replaces the whole set of
            ' enabled protocols rather than adding to it, so every connection in the process
            ' opened afterwards is limited to TLS 1.2.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            ' Dictionary.Add throws ArgumentException on a repeated key, so the ApiConstants key
            ' names used here must be distinct. Scope and token always go in first, ahead of the
            ' operation-specific values.
            Dim pParam_ = New Dictionary(Of String, String)
            pParam_.Add(ApiConstants.ScopeKey, ApiConstants.ScopeValue)
            pParam_.Add(ApiConstants.TokenKey, ApiConstants.AuthToken)
            pParam_.Add(ApiConstants.FileIdKey, FileName)
            pParam_.Add(ApiConstants.NewNameKey, NewName)

            ' A fresh client is created per call and disposed when the Using block ends, together
            ' with its connections.
            Using pClient_ = New HttpClient
                Dim pMessage_ = New HttpRequestMessage
                ' All parameters, including the auth token, travel in the URL query. The POST
                ' request has no body. New Uri throws UriFormatException if the joined string is
                ' not a valid absolute URI.
                pMessage_.RequestUri = New Uri(ApiConstants.RenameUrl & ZhOutilities.QueryStr(pParam_))
                pMessage_.Method = HttpMethod.Post

                ' ResponseContentRead makes the send complete only after the full body is
                ' buffered, so the later read does not wait on the network. ConfigureAwait(False)
                ' lets the rest of the method continue without returning to the caller's
                ' synchronization context.
                Using message = Await pClient_.SendAsync(pMessage_, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                    Dim oContent = message.Content
                    Using oContent
                        Dim responseString = Await oContent.ReadAsStringAsync()

                        ' If the body is not valid JSON, Json.NET throws a JsonReaderException
                        ' here, before any status check and before ExceptionCls is reached.
                        Dim JSON_RenameFile = JsonConvert.DeserializeObject(Of JSON.JSON_RenameFile)(responseString)

                        ' IsSuccessStatusCode is true only for 200 to 299. For example, a 404
                        ' skips the return and throws with TheError and HttpStatusCode.NotFound.
                        If message.IsSuccessStatusCode Then
                            ' The body is parsed a second time into a JToken and stored on the
                            ' result. Callers can then read fields that the typed class does not
                            ' map.
                            JSON_RenameFile.JSON = JToken.Parse(responseString)
                            Return JSON_RenameFile
                        Else
                            Throw ExceptionCls.CreateException(JSON_RenameFile.TheError, message.StatusCode)
                        End If

                    End Using
                End Using
            End Using

        End Function
        ''' <summary>
        ''' Sends the single FileName under FileIdKey and DestinationFolderName under DestinationKey
        ''' to MoveUrl. The body is deserialized before the status check, as in Rename.
        ''' </summary>
        Public Async Function Move(OwnerName As String, FolderName As String, FileName As String, DestinationOwnerName As String, DestinationFolderName As String) As Task(Of JSON.JSON_MoveFile) Implements IFile.Move

            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            Dim pParam_ = New Dictionary(Of String, String)
            pParam_.Add(ApiConstants.ScopeKey, ApiConstants.ScopeValue)
            pParam_.Add(ApiConstants.TokenKey, ApiConstants.AuthToken)
            pParam_.Add(ApiConstants.FileIdKey, FileName)
            pParam_.Add(ApiConstants.DestinationKey, DestinationFolderName)

            Using pClient_ = New HttpClient
                Dim pMessage_ = New HttpRequestMessage
                pMessage_.RequestUri = New Uri(ApiConstants.MoveUrl & ZhOutilities.QueryStr(pParam_))
                pMessage_.Method = HttpMethod.Post

                Using message = Await pClient_.SendAsync(pMessage_, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                    Dim oContent = message.Content
                    Using oContent
                        Dim responseString = Await oContent.ReadAsStringAsync()

                        Dim JSON_MoveFile = JsonConvert.DeserializeObject(Of JSON.JSON_MoveFile)(responseString)

                        If message.IsSuccessStatusCode Then
                            JSON_MoveFile.JSON = JToken.Parse(responseString)
                            Return JSON_MoveFile
                        Else
                            ' Unlike Rename and Delete, the error text comes from the nested
                            ' response.Error member of the result type, not from a top-level
                            ' TheError.
                            Throw ExceptionCls.CreateException(JSON_MoveFile.response.Error, message.StatusCode)
                        End If

                    End Using
                End Using
            End Using

        End Function
        ''' <summary>
        ''' The parameter order here is OwnerName, FileName, FolderName, which differs from the
        ''' other methods that take FolderName before FileName. Callers passing arguments by
        ''' position must follow this order. Only the file identifier is sent to TrashUrl.
        ''' </summary>
        Public Async Function Trash(OwnerName As String, FileName As String, FolderName As String) As Task(Of JSON.JSON_TrashFile) Implements IFile.Trash

            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            Dim pParam_ = New Dictionary(Of String, String)
            pParam_.Add(ApiConstants.ScopeKey, ApiConstants.ScopeValue)
            pParam_.Add(ApiConstants.TokenKey, ApiConstants.AuthToken)
            pParam_.Add(ApiConstants.FileIdKey, FileName)

            Using pClient_ = New HttpClient
                Dim pMessage_ = New HttpRequestMessage
                pMessage_.RequestUri = New Uri(ApiConstants.TrashUrl & ZhOutilities.QueryStr(pParam_))
                pMessage_.Method = HttpMethod.Post

                Using message = Await pClient_.SendAsync(pMessage_, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                    Dim oContent = message.Content
                    Using oContent
                        Dim responseString = Await oContent.ReadAsStringAsync()

                        Dim JSON_TrashFile = JsonConvert.DeserializeObject(Of JSON.JSON_TrashFile)(responseString)

                        If message.IsSuccessStatusCode Then
                            JSON_TrashFile.JSON = JToken.Parse(responseString)
                            Return JSON_TrashFile
                        Else
                            ' Failure reads the nested response.Error member, the same way Move
                            ' does.
                            Throw ExceptionCls.CreateException(JSON_TrashFile.response.Error, message.StatusCode)
                        End If

                    End Using
                End Using
            End Using

        End Function

        ''' <summary>
        ''' Posts to the same MoveUrl as Move, but packs several identifiers into the single
        ''' FileIdKey value. The result type and its error path mirror Move.
        ''' </summary>
        Public Async Function MoveMultipleFiles(OwnerName As String, FolderName As String, FileNames As List(Of String), DestinationOwnerName As String, DestinationFolderName As String) As Task(Of JSON.JSON_MoveMultipleFiles) Implements IFile.MoveMultipleFiles

            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            Dim pParam_ = New Dictionary(Of String, String)
            pParam_.Add(ApiConstants.ScopeKey, ApiConstants.ScopeValue)
            pParam_.Add(ApiConstants.TokenKey, ApiConstants.AuthToken)
            ' String.Join separates the entries with commas. For example, a list of "a", "b" and
            ' "c" yields "a,b,c". An empty list yields an empty string, and a one-item list yields
            ' that item unchanged.
            pParam_.Add(ApiConstants.FileIdKey, String.Join(",", FileNames))
            pParam_.Add(ApiConstants.DestinationKey, DestinationFolderName)

            Using pClient_ = New HttpClient
                Dim pMessage_ = New HttpRequestMessage
                pMessage_.RequestUri = New Uri(ApiConstants.MoveUrl & ZhOutilities.QueryStr(pParam_))
                pMessage_.Method = HttpMethod.Post

                Using message = Await pClient_.SendAsync(pMessage_, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                    Dim oContent = message.Content
                    Using oContent
                        Dim responseString = Await oContent.ReadAsStringAsync()

                        Dim JSON_MoveMultipleFiles = JsonConvert.DeserializeObject(Of JSON.JSON_MoveMultipleFiles)(responseString)

                        If message.IsSuccessStatusCode Then
                            JSON_MoveMultipleFiles.JSON = JToken.Parse(responseString)
                            Return JSON_MoveMultipleFiles
                        Else
                            Throw ExceptionCls.CreateException(JSON_MoveMultipleFiles.response.Error, message.StatusCode)
                        End If

                    End Using
                End Using
            End Using

        End Function

        ''' <summary>
        ''' Unlike Rename, Move and Delete, the body is deserialized into the result type only after
        ''' a success status. A failure body is read with JSON_error_ instead.
        ''' </summary>
        Public Async Function Copy(OwnerName As String, FolderName As String, FileName As String, DestinationOwnerName As String, DestinationFolderName As String) As Task(Of JSON.JSON_CopyFile) Implements IFile.Copy

            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            Dim pParam_ = New Dictionary(Of String, String)
            pParam_.Add(ApiConstants.ScopeKey, ApiConstants.ScopeValue)
            pParam_.Add(ApiConstants.TokenKey, ApiConstants.AuthToken)
            pParam_.Add(ApiConstants.FileIdKey, FileName)
            pParam_.Add(ApiConstants.DestinationKey, DestinationFolderName)

            Using pClient_ = New HttpClient
                Dim pMessage_ = New HttpRequestMessage
                pMessage_.RequestUri = New Uri(ApiConstants.CopyUrl & ZhOutilities.QueryStr(pParam_))
                pMessage_.Method = HttpMethod.Post

                Using message = Await pClient_.SendAsync(pMessage_, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                    Dim oContent = message.Content
                    Using oContent
                        Dim responseString = Await oContent.ReadAsStringAsync()

                        If message.IsSuccessStatusCode Then
                            Dim JSON_CopyFile = JsonConvert.DeserializeObject(Of JSON.JSON_CopyFile)(responseString)
                            JSON_CopyFile.JSON = JToken.Parse(responseString)
                            Return JSON_CopyFile
                        Else
                            ' The error body is deserialized into JSON_error_, whose TheError
                            ' becomes the exception message. A success-shaped result type is never
                            ' built for a failed call.
                            Dim JSON_Error = JsonConvert.DeserializeObject(Of JSON.JSON_error_)(responseString)
                            Throw ExceptionCls.CreateException(JSON_Error.TheError, message.StatusCode)
                        End If

                    End Using
                End Using
            End Using

        End Function

        ''' <summary>
        ''' Combines the comma-joined identifiers of MoveMultipleFiles with the success and error
        ''' handling of Copy, and posts to the same CopyUrl as Copy.
        ''' </summary>
        Public Async Function CopyMultipleFiles(OwnerName As String, FolderName As String, FileNames As List(Of String), DestinationOwnerName As String, DestinationFolderName As String) As Task(Of JSON.JSON_CopyMultipleFiles) Implements IFile.CopyMultipleFiles

            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            Dim pParam_ = New Dictionary(Of String, String)
            pParam_.Add(ApiConstants.ScopeKey, ApiConstants.ScopeValue)
            pParam_.Add(ApiConstants.TokenKey, ApiConstants.AuthToken)
            ' The comma join works as in MoveMultipleFiles. For example, "x" and "y" become "x,y"
            ' under the one FileIdKey entry.
            pParam_.Add(ApiConstants.FileIdKey, String.Join(",", FileNames))
            pParam_.Add(ApiConstants.DestinationKey, DestinationFolderName)

            Using pClient_ = New HttpClient
                Dim pMessage_ = New HttpRequestMessage
                pMessage_.RequestUri = New Uri(ApiConstants.CopyUrl & ZhOutilities.QueryStr(pParam_))
                pMessage_.Method = HttpMethod.Post

                Using message = Await pClient_.SendAsync(pMessage_, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                    Dim oContent = message.Content
                    Using oContent
                        Dim responseString = Await oContent.ReadAsStringAsync()

                        If message.IsSuccessStatusCode Then
                            Dim JSON_CopyMultipleFiles = JsonConvert.DeserializeObject(Of JSON.JSON_CopyMultipleFiles)(responseString)
                            JSON_CopyMultipleFiles.JSON = JToken.Parse(responseString)
                            Return JSON_CopyMultipleFiles
                        Else
                            Dim JSON_Error = JsonConvert.DeserializeObject(Of JSON.JSON_error_)(responseString)
                            Throw ExceptionCls.CreateException(JSON_Error.TheError, message.StatusCode)
                        End If

                    End Using
                End Using
            End Using

        End Function

        ''' <summary>
        ''' Returns a plain Task with no data. The only operation-specific parameter is the file
        ''' identifier, which is sent to MentionUrl.
        ''' </summary>
        Public Async Function AddMention(OwnerName As String, FileName As String, MentionName As String) As Task Implements IFile.AddMention

            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            Dim pParam_ = New Dictionary(Of String, String)
            pParam_.Add(ApiConstants.ScopeKey, ApiConstants.ScopeValue)
            pParam_.Add(ApiConstants.TokenKey, ApiConstants.AuthToken)
            pParam_.Add(ApiConstants.FileIdKey, FileName)

            Using pClient_ = New HttpClient
                Dim pMessage_ = New HttpRequestMessage
                pMessage_.RequestUri = New Uri(ApiConstants.MentionUrl & ZhOutilities.QueryStr(pParam_))
                pMessage_.Method = HttpMethod.Post

                Using message = Await pClient_.SendAsync(pMessage_, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                    Dim oContent = message.Content
                    Using oContent
                        Dim responseString = Await oContent.ReadAsStringAsync()

                        ' The success branch is empty, so a 2xx response completes the task
                        ' without inspecting the body. Only a failed call deserializes anything.
                        If message.IsSuccessStatusCode Then
                        Else
                            ' The failure body goes through JSON_error_, as in Copy, and its
                            ' TheError plus the status code build the thrown exception.
                            Dim JSON_Error = JsonConvert.DeserializeObject(Of JSON.JSON_error_)(responseString)
                            Throw ExceptionCls.CreateException(JSON_Error.TheError, message.StatusCode)
                        End If

                    End Using
                End Using
            End Using

        End Function
        ''' <summary>
        ''' Has the same shape as AddMention: it posts the file identifier to MentionUrl, returns no
        ''' data and throws only on a non-success status.
        ''' </summary>
        Public Async Function RemoveMention(OwnerName As String, FileName As String, MentionName As String) As Task Implements IFile.RemoveMention

            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            Dim pParam_ = New Dictionary(Of String, String)
            pParam_.Add(ApiConstants.ScopeKey, ApiConstants.ScopeValue)
            pParam_.Add(ApiConstants.TokenKey, ApiConstants.AuthToken)
            pParam_.Add(ApiConstants.FileIdKey, FileName)

            Using pClient_ = New HttpClient
                Dim pMessage_ = New HttpRequestMessage
                pMessage_.RequestUri = New Uri(ApiConstants.MentionUrl & ZhOutilities.QueryStr(pParam_))
                pMessage_.Method = HttpMethod.Post

                Using message = Await pClient_.SendAsync(pMessage_, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                    Dim oContent = message.Content
                    Using oContent
                        Dim responseString = Await oContent.ReadAsStringAsync()

                        ' As in AddMention, a success status completes the task with the body read
                        ' but unused.
                        If message.IsSuccessStatusCode Then
                        Else
                            Dim JSON_Error = JsonConvert.DeserializeObject(Of JSON.JSON_error_)(responseString)
                            Throw ExceptionCls.CreateException(JSON_Error.TheError, message.StatusCode)
                        End If

                    End Using
                End Using
            End Using

        End Function

        ''' <summary>
        ''' Posts the file identifier to DeleteUrl. It deserializes before the status check, and on
        ''' failure it reads the top-level TheError, matching Rename rather than Move or Trash.
        ''' </summary>
        Public Async Function Delete(OwnerName As String, FolderName As String, FileName As String) As Task(Of JSON.JSON_DeleteFile) Implements IFile.Delete

            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            Dim pParam_ = New Dictionary(Of String, String)
            pParam_.Add(ApiConstants.ScopeKey, ApiConstants.ScopeValue)
            pParam_.Add(ApiConstants.TokenKey, ApiConstants.AuthToken)
            pParam_.Add(ApiConstants.FileIdKey, FileName)

            Using pClient_ = New HttpClient
                Dim pMessage_ = New HttpRequestMessage
                pMessage_.RequestUri = New Uri(ApiConstants.DeleteUrl & ZhOutilities.QueryStr(pParam_))
                pMessage_.Method = HttpMethod.Post

                Using message = Await pClient_.SendAsync(pMessage_, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                    Dim oContent = message.Content
                    Using oContent
                        Dim responseString = Await oContent.ReadAsStringAsync()

                        Dim JSON_DeleteFile = JsonConvert.DeserializeObject(Of JSON.JSON_DeleteFile)(responseString)

                        If message.IsSuccessStatusCode Then
                            JSON_DeleteFile.JSON = JToken.Parse(responseString)
                            Return JSON_DeleteFile
                        Else
                            Throw ExceptionCls.CreateException(JSON_DeleteFile.TheError, message.StatusCode)
                        End If

                    End Using
                End Using
            End Using

        End Function

        ''' <summary>
        ''' This is the only method that uses GET. It also uses a fourth error style, reading a raw
        ''' message field instead of a typed error class.
        ''' </summary>
        Public Async Function FileRevisionDetails(OwnerName As String, FileName As String, RevisionID As FileRevisionOptions) As Task(Of JSON.JSON_FileRevisionDetails) Implements IFile.FileRevisionDetails

            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            Dim pParam_ = New Dictionary(Of String, String)
            pParam_.Add(ApiConstants.ScopeKey, ApiConstants.ScopeValue)
            pParam_.Add(ApiConstants.TokenKey, ApiConstants.AuthToken)
            pParam_.Add(ApiConstants.FileIdKey, FileName)
            ' Enum ToString sends the member name of a defined FileRevisionOptions value, not its
            ' number. A value that matches no defined member is sent as its digits instead.
            pParam_.Add(ApiConstants.RevisionKey, RevisionID.ToString)

            Using pClient_ = New HttpClient
                Dim pMessage_ = New HttpRequestMessage
                pMessage_.RequestUri = New Uri(ApiConstants.RevisionDetailsUrl & ZhOutilities.QueryStr(pParam_))
                pMessage_.Method = HttpMethod.[Get]

                Using message = Await pClient_.SendAsync(pMessage_, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                    Dim oContent = message.Content
                    Using oContent
                        Dim responseString = Await oContent.ReadAsStringAsync()

                        If message.IsSuccessStatusCode Then

                            ' The typed result is created only on a success status, as in Copy.
                            ' The body is then parsed again into the JSON property.
                            Dim JSON_FileRevisionDetails = JsonConvert.DeserializeObject(Of JSON.JSON_FileRevisionDetails)(responseString)
                            JSON_FileRevisionDetails.JSON = JToken.Parse(responseString)
                            Return JSON_FileRevisionDetails

                        Else

                            ' JObject.Parse requires the failure body to be a JSON object. An
                            ' array, plain text or HTML body throws a JsonReaderException here
                            ' instead of the ExceptionCls exception.
                            Dim oJSON = Newtonsoft.Json.Linq.JObject.Parse(responseString)
                            ' The error text is taken from the top-level "message" property of the
                            ' failure body.
                            Dim oErrorMessage As String = CStr(oJSON("message"))

                            Throw ExceptionCls.CreateException(oErrorMessage, message.StatusCode)
                        End If

                    End Using
                End Using
            End Using

        End Function

    End Class
End Namespace
