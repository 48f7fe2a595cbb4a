' Five listing calls against the Zoho Docs API are implemented here and exposed only through the
' IListing interface, since each method is private. Every call follows the same path. It forces
' TLS 1.2, builds a dictionary of query parameters headed by the method and the shared
' ApiToken.Value, and appends ZhOutilities.QueryStr of it to an EndPoint base address. It then
' sends the request with a fresh HttpClient and reads the whole body as a string. A successful
' body becomes a typed metadata object whose JSON property also holds the parsed raw response. A
' failure throws the exception built by ExceptionCls.CreateException from a message and the HTTP
' status code.
Imports System.Net
Imports System.Net.Http
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace PrireLor.ZohoDocsSDK

    ''' <summary>
    ''' List files and folders in ZohoDocs account
    ''' </summary>
    Public Class Listing
        Implements IListing

        ''' <summary>
        ''' List of all files and folders
        ''' </summary>
        Private Async Function List(Category As ZhOutilities.Category, mime_type As String, current_version_id As String) As Task(Of JSON_FilesMetadata) Implements IListing.List

            ' SecurityProtocol is process-wide, so each call replaces whatever protocol set the
            ' application had enabled with TLS 1.2 alone.
            System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            ' Dictionary.Add throws on a repeated key, so each parameter name may be added only
            ' once per request.
            Dim url As New Dictionary(Of String, String)
            url.Add(IDD.method, IDD.Get)
            url.Add(IDD.authtoken, ApiToken.Value)

            ' _ALL_ means no filter, so the category parameter is left out; any other value is
            ' sent as its enum member name.
            If (Category <> ZhOutilities.Category._ALL_) Then
                url.Add(IDD.category, Category.ToString())
            End If
            ' A Nothing argument leaves the parameter out of the query entirely.
            If (mime_type IsNot Nothing) Then
                url.Add(IDD.mime_type, mime_type)
            End If
            If (current_version_id IsNot Nothing) Then
                url.Add(IDD.current_version_id, current_version_id)
            End If

            ' A new client is created and disposed per call; the nested Using blocks release the
            ' response and content once the body string has been read.
            Using http As New HttpClient()
                Using req = New HttpRequestMessage()
                    req.RequestUri = New Uri($"{EndPoint.List}{ZhOutilities.QueryStr(url)}")
                    req.Method = HttpMethod.[Get]
                    ' ResponseContentRead makes SendAsync finish only after the whole body is
                    ' buffered, so ReadAsStringAsync below does no further network waiting.
                    Using resp As HttpResponseMessage = Await http.SendAsync(req, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                        Using content As HttpContent = resp.Content
                            Dim strResp As String = Await content.ReadAsStringAsync()
                            ' Unlike the other methods, the body is deserialized before the status
                            ' is checked, so an error body is parsed here too and then discarded.
                            Dim objectResponse = JsonConvert.DeserializeObject(Of JSON_FilesMetadata)(strResp)
                            If resp.IsSuccessStatusCode Then
                                ' JSON keeps the complete response as a token beside the typed
                                ' fields.
                                objectResponse.JSON = JToken.Parse(strResp)
                                Return objectResponse
                            Else
                                ' The error body must be a JSON object; JObject.Parse throws on
                                ' anything else, and a missing "message" key yields Nothing as the
                                ' message.
                                Dim json_message As String = CType(JObject.Parse(strResp)("message"), String)
                                Throw ExceptionCls.CreateException(json_message, resp.StatusCode)
                            End If
                        End Using
                    End Using
                End Using
            End Using

        End Function

        ''' <summary>
        ''' List of all folders
        ''' </summary>
        Private Async Function List(query As String) As Task(Of JSON_FoldersMetadata) Implements IListing.List

            System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            Dim url As New Dictionary(Of String, String)
            url.Add(IDD.method, IDD.Get)
            url.Add(IDD.authtoken, ApiToken.Value)
            ' The query text is passed as given and sent as a query-string parameter.
            url.Add(IDD.query, query)

            Using http As New HttpClient()
                Using req = New HttpRequestMessage()
                    req.RequestUri = New Uri($"{EndPoint.Folders}{ZhOutilities.QueryStr(url)}")
                    ' This request is sent as POST, yet all parameters still travel in the query
                    ' string and no body is attached.
                    req.Method = HttpMethod.Post
                    Using resp As HttpResponseMessage = Await http.SendAsync(req, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                        Using content As HttpContent = resp.Content
                            Dim strResp As String = Await content.ReadAsStringAsync()
                            If resp.IsSuccessStatusCode Then
                                ' The response is a JSON array. Its first element is skipped by
                                ' reference comparison with items.First(). Each later element is
                                ' re-serialized with ToString, parsed again as an array, and only
                                ' its first entry is kept as text. For example, a body of [h,
                                ' ["a","b"], ["c","d"]] gives filtered = {"a", "c"}.
                                Dim items As List(Of Object) = JsonConvert.DeserializeObject(Of List(Of Object))(strResp)
                                Dim filtered As New List(Of Object)
                                For Each item In items
                                    If item Is items.First() Then
                                    Else
                                        Dim nested_list As List(Of Object) = JsonConvert.DeserializeObject(Of List(Of Object))(item.ToString())
                                        filtered.Add(nested_list(0).ToString())
                                    End If
                                Next
                                ' Builds five lines of text: JsonOpen, Quote, Quote, the kept
                                ' entries joined by tabs, and JsonClose. For {"a", "c"}, the
                                ' fourth line is "a<tab>c". That text, not the server body, is
                                ' what becomes JSON_FoldersMetadata.
                                Dim result = String.Format("{0}" + vbLf + "{1}" + vbLf + "{2}" + vbLf + "{3}" + vbLf + "{4}", IDD.JsonOpen, IDD.Quote, IDD.Quote, String.Join(vbTab, filtered), IDD.JsonClose)
                                Dim objectResponse = JsonConvert.DeserializeObject(Of JSON_FoldersMetadata)(result)
                                ' JSON holds the original array response rather than the rebuilt
                                ' text, so it still contains the skipped first element and every
                                ' nested entry.
                                objectResponse.JSON = JToken.Parse(strResp)
                                Return objectResponse
                            Else
                                ' Here the body is not parsed on failure; the message is the
                                ' status enum name, for example "NotFound" for a 404.
                                Throw ExceptionCls.CreateException(resp.StatusCode.ToString(), resp.StatusCode)
                            End If
                        End Using
                    End Using
                End Using
            End Using

        End Function

        ''' <summary>
        ''' List of files and folders within a folder
        ''' </summary>
        Private Async Function List(folder_id As ID) As Task(Of JSON_FilesFoldersMetadata) Implements IListing.List

            System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            Dim url As New Dictionary(Of String, String)
            url.Add(IDD.method, IDD.Get)
            url.Add(IDD.authtoken, ApiToken.Value)

            Using http As New HttpClient()
                Using req = New HttpRequestMessage()
                    ' The folder id is formatted through the IDD.folder_id pattern using the ID's
                    ' string form and placed after the query string, not inside the dictionary.
                    req.RequestUri = New Uri($"{EndPoint.Folders}{ZhOutilities.QueryStr(url)}{String.Format(IDD.folder_id, folder_id)}")
                    req.Method = HttpMethod.[Get]
                    Using resp As HttpResponseMessage = Await http.SendAsync(req, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                        Using content As HttpContent = resp.Content
                            Dim strResp As String = Await content.ReadAsStringAsync()
                            If resp.IsSuccessStatusCode Then
                                Dim objectResponse = JsonConvert.DeserializeObject(Of JSON_FilesFoldersMetadata)(strResp)
                                objectResponse.JSON = JToken.Parse(strResp)
                                Return objectResponse
                            Else
                                ' The same rule applies here as for the other error bodies: a
                                ' non-object body throws during parsing instead of producing the
                                ' API exception.
                                Dim json_message As String = CType(JObject.Parse(strResp)("message"), String)
                                Throw ExceptionCls.CreateException(json_message, resp.StatusCode)
                            End If
                        End Using
                    End Using
                End Using
            End Using

        End Function

        ''' <summary>
        ''' Recently accessed files and folders
        ''' </summary>
        Private Async Function Recent(Recently_Accessed_Files As String) As Task(Of JSON_FilesFoldersMetadata) Implements IListing.Recent

            System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            Dim url As New Dictionary(Of String, String)
            url.Add(IDD.method, IDD.Get)
            url.Add(IDD.authtoken, ApiToken.Value)
            ' The caller's value is passed through as the query parameter against the Files
            ' endpoint; the method adds no other filtering.
            url.Add(IDD.query, Recently_Accessed_Files)

            Using http As New HttpClient()
                Using req = New HttpRequestMessage()
                    req.RequestUri = New Uri($"{EndPoint.Files}{ZhOutilities.QueryStr(url)}")
                    req.Method = HttpMethod.Get
                    Using resp As HttpResponseMessage = Await http.SendAsync(req, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                        Using content As HttpContent = resp.Content
                            Dim strResp As String = Await content.ReadAsStringAsync()
                            If resp.IsSuccessStatusCode Then
                                Dim objectResponse = JsonConvert.DeserializeObject(Of JSON_FilesFoldersMetadata)(strResp)
                                objectResponse.JSON = JToken.Parse(strResp)
                                Return objectResponse
                            Else
                                Dim json_message As String = CType(JObject.Parse(strResp)("message"), String)
                                Throw ExceptionCls.CreateException(json_message, resp.StatusCode)
                            End If
                        End Using
                    End Using
                End Using
            End Using

        End Function

        ''' <summary>
        ''' The files shared to you
        ''' </summary>
        Private Async Function [Shared](Shared_With_Me As String) As Task(Of JSON_FilesFoldersMetadata) Implements IListing.Shared

            System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            ' Only the method and token parameters are built here, so the request matches the one
            ' in Recent without the query parameter.
            Dim url As New Dictionary(Of String, String)
            url.Add(IDD.method, IDD.Get)
            url.Add(IDD.authtoken, ApiToken.Value)

            Using http As New HttpClient()
                Using req = New HttpRequestMessage()
                    req.RequestUri = New Uri($"{EndPoint.Files}{ZhOutilities.QueryStr(url)}")
                    req.Method = HttpMethod.Get
                    Using resp As HttpResponseMessage = Await http.SendAsync(req, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                        Using content As HttpContent = resp.Content
                            Dim strResp As String = Await content.ReadAsStringAsync()
                            If resp.IsSuccessStatusCode Then
                                Dim objectResponse = JsonConvert.DeserializeObject(Of JSON_FilesFoldersMetadata)(strResp)
                                objectResponse.JSON = JToken.Parse(strResp)
                                Return objectResponse
                            Else
                                ' Failure handling matches the other JSON-message methods, and the
                                ' status code is carried on the created exception.
                                Dim json_message As String = CType(JObject.Parse(strResp)("message"), String)
                                Throw ExceptionCls.CreateException(json_message, resp.StatusCode)
                            End If
                        End Using
                    End Using
                End Using
            End Using

        End Function

    End Class

End Namespace
