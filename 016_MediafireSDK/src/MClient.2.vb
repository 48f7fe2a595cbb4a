' Wraps a handful of REST API calls as async methods that each follow the same path: build a
' query-string dictionary from the auth token, a fixed response-format value and call-specific
' arguments, send one GET with a short-lived HttpClient, then deserialize the body into a typed
' result. The same body is deserialized before the status check, so a failed call can still raise
' an exception carrying the server's error message and HTTP status. On success the raw parsed JSON
' is also attached to the result. The endpoint base comes either from this instance's APIbase or
' from the caller's client configuration.
Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports MediafireSDK.JSON
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class MClient
    Implements IClient

    ''' <summary>Protocol used to make API requests.</summary>
    ' ReSharper disable once FieldCanBeMadeReadOnly.Local
    Private _protocol As String = My.Resources.udt21
    ''' <summary>Server used to host files and responses.</summary>
    ' ReSharper disable once FieldCanBeMadeReadOnly.Local
    Private _server As String = My.Resources.udt20
    ''' <summary>Version of SDK.</summary>
    ' ReSharper disable once FieldCanBeMadeReadOnly.Local
    Private _SDKv As String = My.Resources.udt19
    ''' <summary>Application identifier</summary>
    ' ReSharper disable once FieldCanBeMadeReadOnly.Local
    Private _applicationId As String = My.Resources.udt18
    ''' <summary>Response type. Could be json or xml. Used as endpoint for API request.</summary>
    ' ReSharper disable once FieldCanBeMadeReadOnly.Local
    Private _responseFormat As String = My.Resources.udt17

    ''' <summary>
    ''' Not read or written by any of the methods in this class body.
    ''' </summary>
    Private TokenRefreshed As Boolean

    '''<summary>Endpoint destination to where request will be made.</summary>
    Private _APIbase As String = $"{_protocol}://{_server}{_SDKv}"
    ''' <summary>
    ''' Setting this replaces the whole base prefix; only the string-token overload of
    ''' RenewSessionToken reads it, while the other calls use the base in the configuration they are
    ''' given.
    ''' </summary>
    Public Property APIbase As String Implements IClient.APIbase
        Get
            Return _APIbase
        End Get
        Set
            _APIbase = Value
        End Set
    End Property

    ''' <summary>
    ''' Renews using a raw token against this instance's APIbase, and returns the typed response
    ''' plus its parsed JSON.
    ''' </summary>
    Private Async Function RenewSessionToken(sessionToken As String) As Task(Of JSON_RenewToken)

        Dim queryString = New Dictionary(Of String, String)() From {
                {My.Resources.udt2, sessionToken},
                {My.Resources.udt3, My.Resources.udt17}
        }

        Using client As HttpClient = New HttpClient()

            Dim request As HttpRequestMessage = New HttpRequestMessage() With
                    {.RequestUri = New Uri($"{APIbase}{My.Resources.udt24}{FMutilities.AsQueryString(queryString)}"),
                    .Method = HttpMethod.Get
                    }
            ' ResponseContentRead buffers the whole body before SendAsync completes, so the read
            ' below does not stream; ConfigureAwait(False) lets the continuation run off the
            ' caller's synchronization context.
            Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As HttpContent = response.Content
                    Dim data = Await content.ReadAsStringAsync()
                    Dim Res As JSON_RenewToken
                    ' Deserialized before the status check because the error branch needs the
                    ' message from this same object.
                    Res = JsonConvert.DeserializeObject(Of JSON_RenewToken)(data)

                    If response.StatusCode = HttpStatusCode.OK Then
                        ' Keeps the untyped JSON alongside the typed fields so callers can reach
                        ' values the typed class does not map.
                        Res.JSON = JToken.Parse(data)
                        Return Res
                    Else
                        ' Non-200 responses never return; the server's error text and the numeric
                        ' status become the exception.
                        Throw ExceptionCls.CreateException(Res.response._ErrorMessage, response.StatusCode)
                    End If
                End Using
            End Using
        End Using

    End Function

    ''' <summary>
    ''' Same renewal request as the string overload, but both the token and the base URL come from
    ''' the loaded configuration instead of this instance.
    ''' </summary>
    Private Async Function RenewSessionToken(LoadedClientConfiguration As ClientConfigWithFileProps) As Task(Of JSON_RenewToken)

        Dim queryString = New Dictionary(Of String, String)() From {
                {My.Resources.udt2, LoadedClientConfiguration.authToken},
                {My.Resources.udt3, My.Resources.udt17}
        }

        Using client As HttpClient = New HttpClient()

            Dim request As HttpRequestMessage = New HttpRequestMessage() With
                    {.RequestUri = New Uri($"{LoadedClientConfiguration.APIbase}{My.Resources.udt24}{FMutilities.AsQueryString(queryString)}"),
                    .Method = HttpMethod.Get
                    }
            Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As HttpContent = response.Content
                    Dim data = Await content.ReadAsStringAsync()
                    Dim Res As JSON_RenewToken
                    Res = JsonConvert.DeserializeObject(Of JSON_RenewToken)(data)

                    If response.StatusCode = HttpStatusCode.OK Then
                        Res.JSON = JToken.Parse(data)
                        Return Res
                    Else
                        Throw ExceptionCls.CreateException(Res.response._ErrorMessage, response.StatusCode)
                    End If
                End Using
            End Using
        End Using

    End Function

    ''' <summary>
    ''' The source is passed only as a query value in a GET, so no local file bytes are sent; the
    ''' server fetches or resolves the source itself.
    ''' </summary>
    Private Async Function IClient_UploadSimple(clientConfig As ClientConfigWithFileProps,
                                                sourceFile As String,
                                                Optional destFolderKey As String = "",
                                                Optional destFileName As String = "") As Task(Of JSON_UploadRemoteFile) Implements IClient.UploadSimple

        ' A missing target name falls back to the last path segment, e.g. "C:\data\report.pdf"
        ' becomes "report.pdf".
        If String.IsNullOrEmpty(destFileName) Then destFileName = Path.GetFileName(sourceFile)

        ' destFolderKey is always added, even when it keeps its default empty value.
        Dim queryString = New Dictionary(Of String, String)() From {
                {My.Resources.udt2, clientConfig.authToken},
                {My.Resources.udt3, My.Resources.udt17},
                {My.Resources.udt5, sourceFile},
                {My.Resources.udt6, destFileName},
                {My.Resources.udt4, destFolderKey}
        }

        Using client As HttpClient = New HttpClient()

            Dim request As HttpRequestMessage = New HttpRequestMessage() With
                    {.RequestUri = New Uri($"{clientConfig.APIbase}{My.Resources.udt25}{FMutilities.AsQueryString(queryString)}"),
                    .Method = HttpMethod.Get
                    }
            Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As HttpContent = response.Content
                    Dim data = Await content.ReadAsStringAsync()
                    Dim Res As JSON_UploadRemoteFile
                    Res = JsonConvert.DeserializeObject(Of JSON_UploadRemoteFile)(data)

                    If response.StatusCode = HttpStatusCode.OK Then
                        Res.JSON = JToken.Parse(data)
                        Return Res
                    Else
                        Throw ExceptionCls.CreateException(Res.response._ErrorMessage, response.StatusCode)
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Searches by name and reduces the response to a single Boolean; the typed result and raw JSON
    ''' are discarded after use.
    ''' </summary>
    Private Async Function IClient_CheckIfFileExists(clientConfig As ClientConfigWithFileProps,
    fileName As String,
    Optional folderKey As String = "") As Task(Of Boolean) Implements IClient.CheckIfFileExists

        ' Names shorter than three characters are rejected before any network call, e.g. "ab"
        ' (length 2) throws with code 129 while "abc" proceeds; a Nothing name fails here on
        ' .Length.
        If fileName.Length < 3 Then
            Throw ExceptionCls.CreateException(My.Resources.udt39, 129)
        End If

        ' Differs from the folder check only in the name value and the value paired with udt42,
        ' udt43 here versus udt44 there, which selects what kind of item the search looks for.
        Dim queryString = New Dictionary(Of String, String) From {
            {My.Resources.udt2, clientConfig.authToken},
            {My.Resources.udt3, My.Resources.udt17},
            {My.Resources.udt40, My.Resources.udt22},
            {My.Resources.udt41, fileName},
            {My.Resources.udt4, folderKey},
            {My.Resources.udt42, My.Resources.udt43}
        }

        Using client As New HttpClient
            ' The endpoint name is a literal here, unlike the resource-based endpoints used by the
            ' upload and renewal calls.
            Dim request As New HttpRequestMessage With {
                .RequestUri = New Uri($"{clientConfig.APIbase}filename_search{FMutilities.AsQueryString(queryString)}"),
                .Method = HttpMethod.Get
            }
            Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As HttpContent = response.Content
                    Dim data = Await content.ReadAsStringAsync()
                    Dim Res As JSON_CheckIfFileExist

                    Res = JsonConvert.DeserializeObject(Of JSON_CheckIfFileExist)(data)

                    If response.StatusCode = HttpStatusCode.OK Then
                        Res.JSON = JToken.Parse(data)
                        ' The searched name is stored on the response before Exists is read; keep
                        ' that order if Exists depends on it.
                        Res.response.FileNameToCheck = fileName
                        Return Res.response.Exists
                    Else
                        Throw ExceptionCls.CreateException(Res.response._ErrorMessage, response.StatusCode)
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' parentFolderKey defaults to Nothing rather than an empty string, so the dictionary can hold
    ''' a Nothing value for that key.
    ''' </summary>
    Private Async Function IClient_CheckIfFolderExists(clientConfig As ClientConfigWithFileProps, folderName As String, Optional parentFolderKey As String = Nothing) As Task(Of Boolean) Implements IClient.CheckIfFolderExists

        ' Same three-character minimum and code 129 as the file check, applied before building the
        ' request.
        If folderName.Length < 3 Then
            Throw ExceptionCls.CreateException(My.Resources.udt39, 129)
        End If

        Dim queryString = New Dictionary(Of String, String) From {
            {My.Resources.udt2, clientConfig.authToken},
            {My.Resources.udt3, My.Resources.udt17},
            {My.Resources.udt40, My.Resources.udt22},
            {My.Resources.udt41, folderName},
            {My.Resources.udt4, parentFolderKey},
            {My.Resources.udt42, My.Resources.udt44}
        }

        Using client As New HttpClient
            Dim request As New HttpRequestMessage With {
                .RequestUri = New Uri($"{clientConfig.APIbase}filename_search{FMutilities.AsQueryString(queryString)}"),
                .Method = HttpMethod.Get
            }
            Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using content As HttpContent = response.Content
                    Dim data = Await content.ReadAsStringAsync()
                    Dim Res As JSON_CheckIfFolderExist

                    Res = JsonConvert.DeserializeObject(Of JSON_CheckIfFolderExist)(data)

                    If response.StatusCode = HttpStatusCode.OK Then
                        Res.JSON = JToken.Parse(data)
                        ' Mirrors the file check: the searched folder name is recorded on the
                        ' response before Exists is evaluated.
                        Res.response.FolderNameToCheck = folderName
                        Return Res.response.Exists
                    Else
                        Throw ExceptionCls.CreateException(Res.response._ErrorMessage, response.StatusCode)
                    End If
                End Using
            End Using
        End Using
    End Function

End Class
