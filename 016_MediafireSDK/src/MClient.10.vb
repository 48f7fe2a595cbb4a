' Queries user-level endpoints of the remote API over HTTP GET and keeps the session token
' current. Each request method builds a parameter dictionary from the shared authToken field and
' asks for JSON. It appends the parameters as a query string to APIbase plus an endpoint path,
' reads the whole body and deserializes it into a typed result. A 200 status returns that result
' with the raw parsed JSON attached, and any other status throws an exception built from the
' deserialized error message and the status code. RenewTokenContinously overwrites authToken in a
' loop, so each request sends whichever token was stored last.
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports System.Threading
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class MClient
    Implements IClient


#Region "Local variables"

    Private TokenAutoRenew As Boolean = True


#End Region

#Region "Send to MF API"

    ''' <summary>
    ''' Requests an action token of the given type. Besides the session token it sends a signature
    ''' computed from the stored Email and Password, so both must already be set.
    ''' </summary>
    Private Async Function GetActionToken(Call_Parameters As Dictionary(Of String, String),
                                          Call_ID As APICalls, type As ActionTokenType) As Task(Of JSON.JSON_GetActionToken)

        ' The integer lifespan goes into a string dictionary, so it is converted to the text "24"
        ' when it is added.
        Dim params As New Dictionary(Of String, String) From {
            {"session_token", authToken},
            {"type", type.ToString},
            {"lifespan", 24},
            {"signature", FMutilities.Signature(Email, Password)},
            {"response_format", "json"}
        }

        ' A new HttpClient is created and disposed for every call, so nothing is shared between
        ' requests.
        Using client As New HttpClient()
            Dim request As New HttpRequestMessage()
            request.RequestUri = New Uri($"{APIbase}user/get_action_token.php{FMutilities.AsQueryString(params)}")
            request.Method = HttpMethod.Get
            ' ResponseContentRead makes SendAsync complete only after the whole body is buffered.
            ' ConfigureAwait(False) lets the continuation run without the caller's synchronization
            ' context.
            Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Dim ActionToken As JSON.JSON_GetActionToken
                Using content As HttpContent = response.Content

                    Dim ResponseString As String =
                                Await content.ReadAsStringAsync()

                    ' The body is deserialized before the status check, so on failure the error
                    ' message can be read from this same object.
                    ActionToken = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_GetActionToken)(ResponseString)

                    If response.StatusCode = Net.HttpStatusCode.OK Then

                        ' The body is parsed a second time into a JToken, so callers can reach
                        ' fields that the typed class does not map.
                        ActionToken.JSON = JToken.Parse(ResponseString)

                        Return ActionToken

                    Else
                        ' A non-200 status never returns a value. For example, a 403 reply with an
                        ' error body becomes an exception that carries that body's message and
                        ' status 403.
                        Throw ExceptionCls.CreateException(ActionToken.response._ErrorMessage, response.StatusCode)
                    End If

                End Using
            End Using
        End Using
    End Function


    ''' <summary>
    ''' Revokes the given action token. Unlike GetActionToken it sends no signature, only the
    ''' session token and the token to revoke.
    ''' </summary>
    Private Async Function RevokeActionToken(Call_Parameters As Dictionary(Of String, String),
                                             Call_ID As APICalls, token As String) As Task(Of JSON.JSON_RevokeActionToken)

        Dim params As New Dictionary(Of String, String) From {
            {"session_token", authToken},
            {"response_format", "json"},
            {"action_token", token}
        }

        Using client As New HttpClient()
            Dim request As New HttpRequestMessage()
            request.RequestUri = New Uri($"{APIbase}user/revoke_action_token.php{FMutilities.AsQueryString(params)}")
            request.Method = HttpMethod.Get
            Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As HttpContent = response.Content

                    Dim JSON As String =
                                Await content.ReadAsStringAsync()

                    Dim TaskResult As JSON.JSON_RevokeActionToken =
                                    Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_RevokeActionToken)(JSON)

                    If response.StatusCode = Net.HttpStatusCode.OK Then
                        TaskResult.JSON = JToken.Parse(JSON)
                        Return TaskResult
                    Else
                        Throw ExceptionCls.CreateException(TaskResult.response._ErrorMessage, response.StatusCode)
                    End If

                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Get user info
    ''' </summary>
    Private Async Function isUserId() As Task(Of JSON.JSON_UserInfo)
        ' Uses the same request pattern as the other calls: only the session token and the JSON
        ' format are sent to get_info.
        Dim Params As New Dictionary(Of String, String)
        Params.Add("session_token", authToken)
        Params.Add("response_format", "json")

        Using client As New HttpClient()
            Dim request As New HttpRequestMessage()
            request.RequestUri = New Uri($"{APIbase}user/get_info.php{FMutilities.AsQueryString(Params)}")
            request.Method = HttpMethod.Get
            Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Dim TaskResult As JSON.JSON_UserInfo
                Using content As HttpContent = response.Content

                    Dim JSON As String =
                                    Await content.ReadAsStringAsync()

                    TaskResult =
                                    Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_UserInfo)(JSON)

                    If response.StatusCode = Net.HttpStatusCode.OK Then
                        TaskResult.JSON = JToken.Parse(JSON)
                        Return TaskResult
                    Else
                        Throw ExceptionCls.CreateException(TaskResult.response._ErrorMessage, response.StatusCode)
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Check for storage quota
    ''' </summary>
    ''' <returns></returns>
    Public Function GetStorageQoutaAsync() As Task(Of JSON.JSON_SpaceQuota) _
        Implements IClient.GetStorageQuotaAsync
        ' Returns the worker's task without awaiting it, so any HTTP or status exception surfaces
        ' when the caller awaits.
        Return GetStorageQoutaAsync_()
    End Function

    ''' <summary>
    ''' Fetches the storage quota with the shared pattern. On success the typed quota also carries
    ''' the raw JSON in its JSON property.
    ''' </summary>
    Private Async Function GetStorageQoutaAsync_() As Task(Of JSON.JSON_SpaceQuota)
        Dim Params As New Dictionary(Of String, String)
        Params.Add("session_token", authToken)
        Params.Add("response_format", "json")

        Using client As New HttpClient()
            Dim request As New HttpRequestMessage()
            request.RequestUri = New Uri($"{APIbase}user/get_storage_quota.php{FMutilities.AsQueryString(Params)}")
            request.Method = HttpMethod.Get
            Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Dim TaskResult As JSON.JSON_SpaceQuota
                Using content As HttpContent = response.Content

                    Dim JSON As String =
                                    Await content.ReadAsStringAsync()

                    TaskResult =
                                    Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_SpaceQuota)(JSON)

                    If response.StatusCode = Net.HttpStatusCode.OK Then
                        TaskResult.JSON = JToken.Parse(JSON)
                        Return TaskResult
                    Else
                        Throw ExceptionCls.CreateException(TaskResult.response._ErrorMessage, response.StatusCode)
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' User settings
    ''' </summary>
    ''' <returns></returns>
    Public Function GetUserSettingsAsync() As Task(Of JSON.JSON_UserSettings) _
        Implements IClient.GetUserSettingsAsync

        Return GetUserSettingsAsync_()
    End Function

    ''' <summary>
    ''' Same flow as the quota worker, aimed at get_settings; a non-200 reply throws instead of
    ''' returning partial settings.
    ''' </summary>
    Private Async Function GetUserSettingsAsync_() As Task(Of JSON.JSON_UserSettings)
        Dim Params As New Dictionary(Of String, String)
        Params.Add("session_token", authToken)
        Params.Add("response_format", "json")

        Using client As New HttpClient()
            Dim request As New HttpRequestMessage()
            request.RequestUri = New Uri($"{APIbase}user/get_settings.php{FMutilities.AsQueryString(Params)}")
            request.Method = HttpMethod.Get
            Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Dim TaskResult As JSON.JSON_UserSettings
                Using content As HttpContent = response.Content

                    Dim JSON As String =
                                    Await content.ReadAsStringAsync()

                    TaskResult =
                                    Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_UserSettings)(JSON)

                    If response.StatusCode = Net.HttpStatusCode.OK Then
                        TaskResult.JSON = JToken.Parse(JSON)
                        Return TaskResult
                    Else
                        Throw ExceptionCls.CreateException(TaskResult.response._ErrorMessage, response.StatusCode)
                    End If
                End Using
            End Using
        End Using
    End Function


#End Region

#Region "Renew Auth token"

    ''' <summary>
    ''' Renews the session token, stores it, then waits Timeout milliseconds before repeating. The
    ''' loop has no exit condition. It ends only when cancelling CancelRenewToken makes Task.Delay
    ''' throw a TaskCanceledException, or when RenewToken throws. Either exception reaches whoever
    ''' awaits this task.
    ''' </summary>
    Private Async Function RenewTokenContinously(Timeout As Integer, CancelRenewToken As CancellationToken) As Task(Of Boolean)

        ' The first renewal runs at once, and the delay comes only after it.
        Do

            ' Renew auth token
            Dim tkn = Await RenewToken(authToken)
            ' Overwriting the shared field means requests built after this point send the renewed
            ' token, while requests already built keep the old one.
            authToken = tkn.response.session_token

            Await Task.Delay(Timeout, CancelRenewToken)

        Loop

        Return True
    End Function

#End Region



End Class
