' Wraps calls to a remote HTTP API for the signed-in account. Each method creates its own
' HttpClient, sets a bearer Authorization header from the shared dropboxAccessToken, posts to a
' path appended to dropboxURL, and disposes the client when it finishes. Both fields must be set
' before any call. A success status yields True or a typed result. Any other status is thrown
' through ExceptionCls.CreateException. The two users_ methods read the body first, so they can
' either deserialize it or turn its structured error into the exception.
Imports System.Net.Http
Imports System.Text
Imports System.Threading
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class General
    Implements IGeneral

    ''' <summary>
    ''' Clears the connections during run-time. 
    ''' </summary>
    ''' <returns></returns>
    Public Async Function _disconnect(Optional cancellationToken As CancellationToken = Nothing) As Task(Of Boolean) Implements IGeneral._disconnect
        ' The header goes on DefaultRequestHeaders, so every request from this client carries it.
        ' A Nothing dropboxAccessToken raises a NullReferenceException here, before anything is
        ' sent.
        Using httpClient As New HttpClient()
            httpClient.DefaultRequestHeaders.Add("Authorization", "Bearer " & dropboxAccessToken.AccessToken)

            Dim Req As New HttpRequestMessage()
            ' The Uri constructor throws UriFormatException unless dropboxURL plus this path forms
            ' an absolute URI.
            Req.RequestUri = New Uri(dropboxURL & "/2/auth/token/revoke")
            Req.Method = HttpMethod.Post

            ' ResponseContentRead buffers the whole body before the await completes. The caller's
            ' token can cancel the send, and ConfigureAwait(False) resumes off the caller's
            ' synchronization context.
            Using response As HttpResponseMessage = Await httpClient.SendAsync(Req, HttpCompletionOption.ResponseContentRead, cancellationToken).ConfigureAwait(False)

                ' Only a 2xx status counts as success. Its body is read but plays no part in the
                ' True result.
                If response.IsSuccessStatusCode Then
                    'Returns an empty string
                    Using responseFromServer As HttpContent = response.Content
                        Dim responseReader As String = Await responseFromServer.ReadAsStringAsync
                        Return True
                    End Using
                End If

                ' Reached for every non-success status. CStr on the HttpStatusCode enum gives its
                ' numeric text, so 401 is passed as "401".
                Throw ExceptionCls.CreateException(String.Format("", response.StatusCode), CStr(response.StatusCode))

            End Using
        End Using
    End Function

    ''' <summary>
    ''' Invalidates and unlinks the current user.
    ''' </summary>
    ''' <returns></returns>
    Public Async Function tokens_revoke() As Task(Of Boolean) Implements IGeneral.tokens_revoke
        ' Posts to the same revoke path as _disconnect, but takes no cancellation token, and on
        ' failure the message comes from the response body.
        Using httpClient As New HttpClient()
            httpClient.DefaultRequestHeaders.Add("Authorization", "Bearer " & dropboxAccessToken.AccessToken)

            Dim Req As New HttpRequestMessage()
            Req.RequestUri = New Uri(dropboxURL & "/2/auth/token/revoke")
            Req.Method = HttpMethod.Post

            Using response As HttpResponseMessage = Await httpClient.SendAsync(Req, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                If response.IsSuccessStatusCode Then
                    Return True
                End If

                ' The raw body text becomes the message, paired with the numeric status code.
                Throw ExceptionCls.CreateException(Await response.Content.ReadAsStringAsync, CStr(response.StatusCode))

            End Using
        End Using
    End Function

    ''' <summary>
    ''' Sends a request whose JSON body carries the given argument.
    ''' </summary>
    ''' <returns></returns>
    Public Async Function send_argument(argument As String) As Task(Of Boolean)
        Using httpClient As New HttpClient()
            httpClient.DefaultRequestHeaders.Add("Authorization", "Bearer " & dropboxAccessToken.AccessToken)

            ' TryAddWithoutValidation avoids the exception that Add raises for a content header on
            ' request headers. The body's real type is set by the StringContent below.
            httpClient.DefaultRequestHeaders.TryAddWithoutValidation("Content-Type", "application/json")

            Dim request As New HttpRequestMessage()
            request.RequestUri = New Uri(dropboxURL & "")
            request.Method = HttpMethod.Post

            ' Json.NET serializes this object as the request body, carrying the argument in its
            ' Value member.
            Dim requestBody As New ArgumentBody With {.Value = argument}
            Dim requestContent As New StringContent(JsonConvert.SerializeObject(requestBody), Encoding.UTF8, "application/json")
            request.Content = requestContent

            ' Gives True on any 2xx status. Otherwise the body text and status code are thrown, as
            ' in tokens_revoke.
            Using response As HttpResponseMessage = Await httpClient.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

                If response.IsSuccessStatusCode Then
                    Return True
                End If

                Throw ExceptionCls.CreateException(Await response.Content.ReadAsStringAsync, CStr(response.StatusCode))

            End Using
        End Using
    End Function

    ''' <summary>
    ''' Get the space usage information for the current user's account.
    ''' </summary>
    ''' <returns></returns>
    Public Async Function users_get_space_usage() As Task(Of JSON.JSON_SpaceUsage) Implements IGeneral.users_get_space_usage
        Using httpClient As New HttpClient()
            httpClient.DefaultRequestHeaders.Add("Authorization", "Bearer " & dropboxAccessToken.AccessToken)

            ' Sent with no request content.
            httpClient.DefaultRequestHeaders.TryAddWithoutValidation("Content-Type", "application/json")

            Dim request As New HttpRequestMessage()
            request.RequestUri = New Uri(dropboxURL & "/2/users/get_space_usage")
            request.Method = HttpMethod.Post

            Using response As HttpResponseMessage = Await httpClient.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using responseFromServer As HttpContent = response.Content

                    ' The body is read before the status check, so both the success and error
                    ' branches can use the same string.
                    Dim responseReader As String = Await responseFromServer.ReadAsStringAsync

                    If response.IsSuccessStatusCode Then

                        ' The typed object gets only the fields its class maps.
                        Dim JSON_Output As JSON.JSON_SpaceUsage = JsonConvert.DeserializeObject(Of JSON.JSON_SpaceUsage)(responseReader)
                        ' Attaching the parsed tree lets callers reach any field the typed class
                        ' leaves out. JToken.Parse throws if the body is not valid JSON.
                        JSON_Output.JSON = JToken.Parse(responseReader)
                        Return JSON_Output

                    Else

                        ' A plain substring test picks the error format. A body without
                        ' "error_summary", such as a plain-text gateway error, is thrown verbatim
                        ' with the numeric status code.
                        If Not responseReader.Contains("error_summary") Then
                            Throw ExceptionCls.CreateException(responseReader, CStr(response.StatusCode))
                        Else

                            Dim jError As JSON_ERRORS = JsonConvert.DeserializeObject(Of JSON_ERRORS)(responseReader)
                            ' For structured errors, the second argument is the error reason's
                            ' text rather than the HTTP status code.
                            Throw ExceptionCls.CreateException(jError.error_summary, jError.ErrorReason.Reason.ToString)

                        End If


                    End If

                End Using
            End Using

        End Using
    End Function

    ''' <summary>
    ''' Gets the account information for the user.
    ''' </summary>
    ''' <returns></returns>
    Public Async Function users_get_current_account() As Task(Of JSON.JSON_UserInfo) Implements IGeneral.users_get_current_account
        ' Follows the same steps as users_get_space_usage, only with a different path and result
        ' type.
        Using httpClient As New HttpClient()
            httpClient.DefaultRequestHeaders.Add("Authorization", "Bearer " & dropboxAccessToken.AccessToken)

            httpClient.DefaultRequestHeaders.TryAddWithoutValidation("Content-Type", "application/json")

            Dim request As New HttpRequestMessage()
            request.RequestUri = New Uri(dropboxURL & "/2/users/get_current_account")
            request.Method = HttpMethod.Post

            Using response As HttpResponseMessage = Await httpClient.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using responseFromServer As HttpContent = response.Content

                    ' Read once here and shared by both branches.
                    Dim responseReader As String = Await responseFromServer.ReadAsStringAsync

                    If response.IsSuccessStatusCode Then

                        Dim JSON_Output As JSON.JSON_UserInfo = JsonConvert.DeserializeObject(Of JSON.JSON_UserInfo)(responseReader)
                        ' Keeps the full parsed response next to the typed fields.
                        JSON_Output.JSON = JToken.Parse(responseReader)
                        Return JSON_Output

                    Else

                        ' Bodies without "error_summary" are thrown as raw text with the status
                        ' code.
                        If Not responseReader.Contains("error_summary") Then
                            Throw ExceptionCls.CreateException(responseReader, CStr(response.StatusCode))
                        Else

                            Dim jError As JSON_ERRORS = JsonConvert.DeserializeObject(Of JSON_ERRORS)(responseReader)
                            ' Structured errors report error_summary as the message and the reason
                            ' text as the code.
                            Throw ExceptionCls.CreateException(jError.error_summary, jError.ErrorReason.Reason.ToString)

                        End If


                    End If

                End Using
            End Using

        End Using
    End Function
End Class
