' Wraps file and folder operations of a remote document service as async HTTP calls that share one
' pattern. Each call forces TLS 1.2, collects query arguments in a dictionary, appends them
' through QueryStr to a base address and sends a POST with no body. The whole response is read as
' a string and deserialized into an operation-specific result type. On success that result's JSON
' property also gets the raw parsed object. On failure, four of the methods build an exception
' from the service's error text and the HTTP status. The class holds no fields, so calls need no
' set order.
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports System.Threading.Tasks
Imports A
Imports PrireLor.ZohoDocsSDK.JSON
Imports PrireLor.ZohoDocsSDK.ZhOutilities
Imports Newtonsoft.Json

Namespace PrireLor.ZohoDocsSDK
    ''' <summary>
    ''' Stateless implementation of IGeneral: each method creates and disposes its own HttpClient
    ''' and request, so calls share nothing but the process-wide security protocol setting.
    ''' </summary>
    Public Class General
        Implements IGeneral

        ''' <summary>
        ''' Result type and error source differ per method, but every step runs in the order shown:
        ''' arguments, URI, send, read, parse, then branch on status.
        ''' </summary>
        Public Async Function DeleteFileFolder(ResourceID As String, Token As String) As Task(Of JSON_DeleteFileFolder) Implements IGeneral.DeleteFileFolder
            ' SecurityProtocol is a process-wide static, so this assignment affects every
            ' ServicePointManager-based connection in the process, not just this request. Each
            ' method repeats it so none depends on another having run first.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            Dim Args As Dictionary(Of String, String) = New Dictionary(Of String, String)
            Args.Add(NT.JUNTAR(3247), NT.JUNTAR(3258))
            Args.Add(NT.JUNTAR(3273), YJ.T)
            Args.Add(NT.JUNTAR(3399), Token)
            Using Client = New HttpClient
                Using Request = New HttpRequestMessage()
                    ' The base address and the query string produced by QueryStr are concatenated
                    ' directly, so the base must already end where the query text is meant to
                    ' start.
                    Request.RequestUri = New Uri($"{NT.JUNTAR(5091)}{QueryStr(Args)}")
                    Request.Method = HttpMethod.Post
                    ' ResponseContentRead makes SendAsync finish only after the body is buffered.
                    ' ConfigureAwait(False) keeps the continuations off the caller's
                    ' synchronization context, so a caller that blocks on the returned task does
                    ' not deadlock here.
                    Using Response = Await Client.SendAsync(Request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                        Using Content = Response.Content
                            ' The body is read once into a string before the status check, so both
                            ' the success and the error parsing below work from the same text.
                            Dim sReturn As String = Await Content.ReadAsStringAsync().ConfigureAwait(False)
                            ' Deserialized before the status check so that the same typed object
                            ' can supply TheError when the call fails.
                            Dim iJSON As JSON_DeleteFileFolder = JsonConvert.DeserializeObject(Of JSON_DeleteFileFolder)(sReturn)
                            If Response.IsSuccessStatusCode Then
                                ' JObject.Parse keeps the complete response so callers can read
                                ' fields the typed class does not map. It throws if the body is
                                ' not a JSON object.
                                iJSON.JSON = Newtonsoft.Json.Linq.JObject.Parse(sReturn)
                                Return iJSON
                            Else
                                ' The service's own error description is paired with the HTTP
                                ' status code, so callers can tell the two kinds of failure apart.
                                Throw ExceptionCls.CreateException(iJSON.TheError, Response.StatusCode)
                            End If
                        End Using
                    End Using
                End Using
            End Using
        End Function

        Public Async Function CopyFileFolder(ResourceID As String, CopyToLocationID As String, Token As String) As Task(Of JSON_CopyFileFolder) Implements IGeneral.CopyFileFolder
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            Dim Args As Dictionary(Of String, String) = New Dictionary(Of String, String)
            Args.Add(NT.JUNTAR(3247), NT.JUNTAR(3258))
            Args.Add(NT.JUNTAR(3273), YJ.T)
            Args.Add(NT.JUNTAR(3292), CopyToLocationID)
            Args.Add(NT.JUNTAR(3399), Token)
            Using Client = New HttpClient
                Using Request = New HttpRequestMessage()
                    Request.RequestUri = New Uri($"{NT.JUNTAR(3575)}{QueryStr(Args)}")
                    Request.Method = HttpMethod.Post
                    Using Response = Await Client.SendAsync(Request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                        Using Content = Response.Content
                            Dim sReturn As String = Await Content.ReadAsStringAsync().ConfigureAwait(False)
                            If Response.IsSuccessStatusCode Then
                                ' Here the typed result is parsed only on success. Error bodies go
                                ' to a separate type, so the result class never has to model the
                                ' error shape.
                                Dim iJSON As JSON_CopyFileFolder = JsonConvert.DeserializeObject(Of JSON_CopyFileFolder)(sReturn)
                                iJSON.JSON = Newtonsoft.Json.Linq.JObject.Parse(sReturn)
                                Return iJSON
                            Else
                                ' JSON_error_ is the shared error shape, also used by
                                ' CopyMultipleFiles.
                                Dim jsError As JSON_error_ = JsonConvert.DeserializeObject(Of JSON_error_)(sReturn)
                                Throw ExceptionCls.CreateException(jsError.TheError, Response.StatusCode)
                            End If
                        End Using
                    End Using
                End Using
            End Using
        End Function

        ''' <summary>
        ''' Uses the same base address and argument keys as CopyFileFolder. The difference is that
        ''' several IDs travel as one joined argument value.
        ''' </summary>
        Public Async Function CopyMultipleFiles(ResourceIDs As IEnumerable, CopyToLocationID As String, Token As String) As Task(Of JSON_CopyMultipleFiles) Implements IGeneral.CopyMultipleFiles
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            Dim Args As Dictionary(Of String, String) = New Dictionary(Of String, String)
            Args.Add(NT.JUNTAR(3247), NT.JUNTAR(3258))
            Args.Add(NT.JUNTAR(3273), YJ.T)
            ' String.Join with a separator turns the sequence into a single delimited string. An
            ' empty sequence yields an empty value rather than an error.
            Args.Add(NT.JUNTAR(3292), String.Join(NT.JUNTAR(3572), ResourceIDs))
            Args.Add(NT.JUNTAR(3399), Token)
            Using Client = New HttpClient
                Using Request = New HttpRequestMessage()
                    Request.RequestUri = New Uri($"{NT.JUNTAR(3575)}{QueryStr(Args)}")
                    Request.Method = HttpMethod.Post
                    Using Response = Await Client.SendAsync(Request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                        Using Content = Response.Content
                            Dim sReturn As String = Await Content.ReadAsStringAsync().ConfigureAwait(False)
                            If Response.IsSuccessStatusCode Then
                                Dim iJSON As JSON_CopyMultipleFiles = JsonConvert.DeserializeObject(Of JSON_CopyMultipleFiles)(sReturn)
                                iJSON.JSON = Newtonsoft.Json.Linq.JObject.Parse(sReturn)
                                Return iJSON
                            Else
                                Dim jsError As JSON_error_ = JsonConvert.DeserializeObject(Of JSON_error_)(sReturn)
                                Throw ExceptionCls.CreateException(jsError.TheError, Response.StatusCode)
                            End If
                        End Using
                    End Using
                End Using
            End Using
        End Function

        Public Async Function TrashFileFolder(ResourceID As String, Token As String) As Task(Of JSON_TrashFileFolder) Implements IGeneral.TrashFileFolder
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            Dim Args As Dictionary(Of String, String) = New Dictionary(Of String, String)
            Args.Add(NT.JUNTAR(3247), NT.JUNTAR(3258))
            Args.Add(NT.JUNTAR(3273), YJ.T)
            Args.Add(NT.JUNTAR(3292), Token)
            Using Client = New HttpClient
                Using Request = New HttpRequestMessage()
                    Request.RequestUri = New Uri($"{NT.JUNTAR(3493)}{QueryStr(Args)}")
                    Request.Method = HttpMethod.Post
                    Using Response = Await Client.SendAsync(Request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                        Using Content = Response.Content
                            Dim sReturn As String = Await Content.ReadAsStringAsync().ConfigureAwait(False)
                            ' As in DeleteFileFolder, one typed object serves both outcomes. The
                            ' error text, though, sits under its nested response member.
                            Dim iJSON As JSON_TrashFileFolder = JsonConvert.DeserializeObject(Of JSON_TrashFileFolder)(sReturn)
                            If Response.IsSuccessStatusCode Then
                                iJSON.JSON = Newtonsoft.Json.Linq.JObject.Parse(sReturn)
                                Return iJSON
                            Else
                                ' Reads the error from response.Error instead of a top-level
                                ' TheError, matching where this result type places it.
                                Throw ExceptionCls.CreateException(iJSON.response.Error, Response.StatusCode)
                            End If
                        End Using
                    End Using
                End Using
            End Using
        End Function

        Public Async Function RenameFileFolder(ResourceID As String, Name As String, Token As String) As Task(Of JSON_RenameFileFolder) Implements IGeneral.RenameFileFolder
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            Dim Args As Dictionary(Of String, String) = New Dictionary(Of String, String)
            Args.Add(NT.JUNTAR(3247), NT.JUNTAR(3258))
            Args.Add(NT.JUNTAR(3273), YJ.T)
            Args.Add(NT.JUNTAR(3292), Token)
            Args.Add(NT.JUNTAR(3303), Name)
            Using Client = New HttpClient
                Using Request = New HttpRequestMessage()
                    Request.RequestUri = New Uri($"{NT.JUNTAR(3318)}{QueryStr(Args)}")
                    Request.Method = HttpMethod.Post
                    Using Response = Await Client.SendAsync(Request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                        Using Content = Response.Content
                            Dim sReturn As String = Await Content.ReadAsStringAsync().ConfigureAwait(False)
                            Dim iJSON As JSON_RenameFileFolder = JsonConvert.DeserializeObject(Of JSON_RenameFileFolder)(sReturn)
                            ' Only a success status returns the parsed result here, and unlike the
                            ' other methods the raw JSON property is not filled in.
                            If Response.IsSuccessStatusCode Then Return iJSON
                        End Using
                    End Using
                End Using
            End Using
        End Function
    End Class
End Namespace
