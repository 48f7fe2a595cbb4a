' Wraps a remote API's album, user and image endpoints as async methods on the partial HClient,
' each returning a typed response object or throwing. Every method follows the same path: build an
' HttpClientHandler with an optional proxy, wrap it in a ProgressMessageHandler, collect query
' parameters starting with AuthToken, compose the URI from APIbase, a formatted endpoint template
' and the query string, add the ApiKey header, send, and read the body. The body is stored in the
' shared JSON member, then parsed as the success type with the raw JToken attached, or as
' JSON_error and turned into an exception. Endpoint templates, credentials, filters and sort
' settings are class-level state that must be set before any call; none of the methods depends on
' another being called first.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports System.Net.Http.Handlers
Imports System.Threading
Imports Timer = System.Timers.Timer

Partial Public Class HClient : Implements ImageshackSDK.IClient

#Region "Album"


    ''' <summary>
    ''' Fetches one page of the user's albums. DesiredPage and LimitResultSize go into the query
    ''' string unchanged, and sorting and privacy come from class-level settings. Inside this method
    ''' the LimitResultSize parameter shadows the class-level member of the same name that
    ''' User_GetUserTags reads.
    ''' </summary>
    Public Async Function ListAllAlbums(DesiredPage As String,
                                        LimitResultSize As String) As Task(Of JSON.JSON_ListAllAlbums)
        ' Each call builds its own handler chain, so proxy settings changed between calls take
        ' effect on the next request.
        Dim httpHandler As HttpClientHandler = New HttpClientHandler()
        ' The proxy is attached only when proxi.SetProxi is set; whether it is then used follows
        ' J.SetProxi. Both build configurations apply the same settings.
        If proxi.SetProxi Then
#If DEBUG Then
            httpHandler.Proxy = New WebProxy($"{J.ProxiIP}:{J.ProxiPort}")
            httpHandler.UseProxy = J.SetProxi
#Else
            httpHandler.Proxy = New WebProxy($"{J.ProxiIP}:{J.ProxiPort}")
            httpHandler.UseProxy = J.SetProxi
#End If
        End If

        ' The progress handler wraps httpHandler and becomes the pipeline the HttpClient sends
        ' through.
        Dim progressHandler = New Handlers.ProgressMessageHandler(httpHandler)
        Dim QueryParams As New Dictionary(Of String, String)
        ' Keys are distinct literals, so Dictionary.Add never meets a duplicate here; adding a key
        ' twice would throw ArgumentException.
        QueryParams.Add("auth_token", AuthToken)    ' AuthToken is mandatory, always add it
        QueryParams.Add("page", DesiredPage)
        QueryParams.Add("limit", LimitResultSize)
        ' Albums are sorted by album_sort_by, while the image listings use image_sort_by; both
        ' share sort_direction.
        QueryParams.Add("sort_by", album_sort_by)
        QueryParams.Add("sort_direction", sort_direction)
        QueryParams.Add("private_filter", private_filter)

        ' Disposing the HttpClient also disposes the handler chain passed to its constructor, so
        ' nothing outlives the call.
        Using client = New HttpClient(progressHandler)
            Using request = New HttpRequestMessage
                ' The template's placeholders are filled by position, here only {0} with
                ' JSONresponseformat; a template that refers to a higher index than the arguments
                ' supplied makes String.Format throw FormatException. The result must be an
                ' absolute URI or New Uri throws.
                request.RequestUri = New Uri($"{APIbase}{String.Format(ListAllAlbums_constructor1, JSONresponseformat)}{QueryParams.AsQueryString}")
                ' The API key goes in a header named by ApiKeyHeader rather than in the query
                ' string.
                request.Headers.Add(ApiKeyHeader, ApiKey)
                request.Method = HttpMethod.Get

                ' ResponseContentRead makes SendAsync finish only after the whole body is
                ' buffered, so the following read does no further network I/O.
                ' ConfigureAwait(False) lets the rest run without returning to the caller's
                ' synchronization context.
                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    ' The raw body is written to the shared JSON member before the status is
                    ' checked, so after any call, failed or not, it holds that call's response
                    ' text; concurrent calls overwrite one another's value.
                    JSON = Await response.Content.ReadAsStringAsync
                    If (response.IsSuccessStatusCode) Then
                        ' The local j matches J case-insensitively, but it is declared only inside
                        ' this branch, so the J used for the proxy still resolves to the outer
                        ' member; declaring j at method level would clash with those references.
                        Dim j = JsonConvert.DeserializeObject(Of JSON.JSON_ListAllAlbums)(JSON)
                        ' Keeps the full parsed document next to the typed fields so fields the
                        ' typed class lacks can still be read; JToken.Parse throws
                        ' JsonReaderException if the body is not valid JSON.
                        j.JSON = JToken.Parse(JSON)
                        Return j
                    Else
                        ' A non-success status is expected to carry an error object with
                        ' error_message and error_code; these feed the thrown exception.
                        Dim jerr = JsonConvert.DeserializeObject(Of JSON.JSON_error)(JSON)

                        ' The exception is thrown from inside the Using blocks, so response,
                        ' request and client are still disposed before it reaches the caller.
                        Throw ExceptionCls.CreateException(jerr.error.error_message, jerr.error.error_code)
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Creates an album. Although it uses POST, every value, including title, description and
    ''' private_pass, travels in the query string and the request has no body.
    ''' </summary>
    Public Async Function CreateAlbum(albumtitle As String,
                                      albumdescription As String,
                                      albumprivate_pass As String) As Task(Of JSON.JSON_CreateAlbum)
        Dim httpHandler As HttpClientHandler = New HttpClientHandler()
        If proxi.SetProxi Then
#If DEBUG Then
            httpHandler.Proxy = New WebProxy($"{J.ProxiIP}:{J.ProxiPort}")
            httpHandler.UseProxy = J.SetProxi
#Else
            httpHandler.Proxy = New WebProxy($"{J.ProxiIP}:{J.ProxiPort}")
            httpHandler.UseProxy = J.SetProxi
#End If
        End If

        Dim progressHandler = New Handlers.ProgressMessageHandler(httpHandler)
        Dim QueryParams As New Dictionary(Of String, String)
        QueryParams.Add("auth_token", AuthToken)    ' AuthToken is mandatory, always add it
        ' private_pass is passed as given; link_access and KeyWords come from class-level settings
        ' shared with other calls.
        QueryParams.Add("private_pass", albumprivate_pass)
        QueryParams.Add("title", albumtitle)
        QueryParams.Add("description", albumdescription)
        QueryParams.Add("link_access", link_access)
        QueryParams.Add("keywords", KeyWords)

        Using client = New HttpClient(progressHandler)
            Using request = New HttpRequestMessage
                request.RequestUri = New Uri($"{APIbase}{String.Format(CreateAlbum_constructor1, JSONresponseformat)}{QueryParams.AsQueryString}")
                request.Headers.Add(ApiKeyHeader, ApiKey)
                ' POST is chosen here; the same URI under GET would reach the endpoint with a
                ' different method.
                request.Method = HttpMethod.Post

                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    JSON = Await response.Content.ReadAsStringAsync
                    If (response.IsSuccessStatusCode) Then
                        Dim j = JsonConvert.DeserializeObject(Of JSON.JSON_CreateAlbum)(JSON)
                        j.JSON = JToken.Parse(JSON)
                        Return j
                    Else
                        Dim jerr = JsonConvert.DeserializeObject(Of JSON.JSON_error)(JSON)

                        Throw ExceptionCls.CreateException(jerr.error.error_message, jerr.error.error_code)
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Updates an existing album with the same parameters as CreateAlbum, but the album id is
    ''' placed in the path rather than the query.
    ''' </summary>
    Public Async Function EditAlbum(albumid As String,
                                    albumtitle As String,
                                    albumdescription As String,
                                    albumprivate_pass As String) As Task(Of JSON.JSON_EditAlbum)
        Dim httpHandler As HttpClientHandler = New HttpClientHandler()
        If proxi.SetProxi Then
#If DEBUG Then
            httpHandler.Proxy = New WebProxy($"{J.ProxiIP}:{J.ProxiPort}")
            httpHandler.UseProxy = J.SetProxi
#Else
            httpHandler.Proxy = New WebProxy($"{J.ProxiIP}:{J.ProxiPort}")
            httpHandler.UseProxy = J.SetProxi
#End If
        End If

        Dim progressHandler = New Handlers.ProgressMessageHandler(httpHandler)
        Dim QueryParams As New Dictionary(Of String, String)
        QueryParams.Add("auth_token", AuthToken)    ' AuthToken is mandatory, always add it
        QueryParams.Add("private_pass", albumprivate_pass)
        QueryParams.Add("title", albumtitle)
        QueryParams.Add("description", albumdescription)
        QueryParams.Add("link_access", link_access)
        QueryParams.Add("keywords", KeyWords)

        Using client = New HttpClient(progressHandler)
            Using request = New HttpRequestMessage
                ' The arguments fill the template by position: for albumid "42" the template's {0}
                ' becomes 42 and {1} becomes JSONresponseformat, so the template must use that
                ' order.
                request.RequestUri = New Uri($"{APIbase}{String.Format(EditAlbum_constructor1, albumid, JSONresponseformat)}{QueryParams.AsQueryString}")
                request.Headers.Add(ApiKeyHeader, ApiKey)
                ' Like CreateAlbum this is a POST carrying its values only in the query string.
                request.Method = HttpMethod.Post

                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    JSON = Await response.Content.ReadAsStringAsync
                    If (response.IsSuccessStatusCode) Then
                        Dim j = JsonConvert.DeserializeObject(Of JSON.JSON_EditAlbum)(JSON)
                        j.JSON = JToken.Parse(JSON)
                        Return j
                    Else
                        Dim jerr = JsonConvert.DeserializeObject(Of JSON.JSON_error)(JSON)

                        Throw ExceptionCls.CreateException(jerr.error.error_message, jerr.error.error_code)
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Removes an album by id. Among the methods shown, only this one declares an IClient member it
    ''' implements. Only auth_token is sent as a query parameter.
    ''' </summary>
    Public Async Function DeleteAlbum(albumid As String) As Task(Of JSON.JSON_DeleteAlbum) Implements IClient.DeleteAlbum

        Dim httpHandler As HttpClientHandler = New HttpClientHandler()
        If proxi.SetProxi Then
#If DEBUG Then
            httpHandler.Proxy = New WebProxy($"{J.ProxiIP}:{J.ProxiPort}")
            httpHandler.UseProxy = J.SetProxi
#Else
            httpHandler.Proxy = New WebProxy($"{J.ProxiIP}:{J.ProxiPort}")
            httpHandler.UseProxy = J.SetProxi
#End If
        End If
        ' PH is the same kind of ProgressMessageHandler the other methods call progressHandler,
        ' wrapping the per-call httpHandler.
        Dim PH = New ProgressMessageHandler(httpHandler)
        Dim QueryParams As New Dictionary(Of String, String)
        QueryParams.Add("auth_token", AuthToken)    ' AuthToken is mandatory, always add it

        Using client As New HttpClient(PH)
            Using request = New HttpRequestMessage

                ' albumid takes {0} and the response format {1} in DeleteAlbum_constructor1.
                request.RequestUri = New Uri($"{APIbase}{String.Format(DeleteAlbum_constructor1, albumid, JSONresponseformat)}{QueryParams.AsQueryString}")
                request.Headers.Add(ApiKeyHeader, ApiKey)

                ' DELETE is what tells the endpoint to remove the album; the URI alone would be
                ' the same for other methods.
                request.Method = HttpMethod.Delete

                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    JSON = Await response.Content.ReadAsStringAsync
                    If response.IsSuccessStatusCode Then

                        Dim jResp = JsonConvert.DeserializeObject(Of JSON.JSON_DeleteAlbum)(JSON)
                        jResp.JSON = JToken.Parse(JSON)
                        Return jResp
                    Else

                        Dim jerr = JsonConvert.DeserializeObject(Of JSON.JSON_error)(JSON)

                        Throw ExceptionCls.CreateException(jerr.error.error_message, jerr.error.error_code)
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Links an existing image to an album by sending both ids in the path with a GET request; only
    ''' auth_token is in the query string.
    ''' </summary>
    Public Async Function AddImageToAlbum(albumid As String, imageID As String) As Task(Of JSON.JSON_AddImageToAlbum)

        Dim httpHandler As HttpClientHandler = New HttpClientHandler()
        If proxi.SetProxi Then
#If DEBUG Then
            httpHandler.Proxy = New WebProxy($"{J.ProxiIP}:{J.ProxiPort}")
            httpHandler.UseProxy = J.SetProxi
#Else
            httpHandler.Proxy = New WebProxy($"{J.ProxiIP}:{J.ProxiPort}")
            httpHandler.UseProxy = J.SetProxi
#End If
        End If
        Dim PH = New ProgressMessageHandler(httpHandler)
        Dim QueryParams As New Dictionary(Of String, String)
        QueryParams.Add("auth_token", AuthToken)    ' AuthToken is mandatory, always add it

        Using client As New HttpClient(PH)
            Using request = New HttpRequestMessage

                ' Three positional arguments: albumid as {0}, imageID as {1}, response format as
                ' {2}; swapping the first two in the template would target the wrong resources.
                request.RequestUri = New Uri($"{APIbase}{String.Format(AddImageToAlbum_constructor1, albumid, imageID, JSONresponseformat)}{QueryParams.AsQueryString}")
                request.Headers.Add(ApiKeyHeader, ApiKey)

                ' GET is used here even though the call changes album contents, so the endpoint
                ' must accept this method for the action.
                request.Method = HttpMethod.Get

                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    JSON = Await response.Content.ReadAsStringAsync
                    If response.IsSuccessStatusCode Then

                        Dim jResp = JsonConvert.DeserializeObject(Of JSON.JSON_AddImageToAlbum)(JSON)
                        jResp.JSON = JToken.Parse(JSON)
                        Return jResp
                    Else

                        Dim jerr = JsonConvert.DeserializeObject(Of JSON.JSON_error)(JSON)

                        Throw ExceptionCls.CreateException(jerr.error.error_message, jerr.error.error_code)
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Lists one page of images inside an album, with page and size given by the caller and link
    ''' access, sort order and semi-private filtering taken from class-level settings.
    ''' </summary>
    Public Async Function ListAllImages(albumid As String,
                                        pagetolist As String, ' "1"
                                        maxResults As String) As Task(Of JSON.JSON_ListAllImages)


        Dim httpHandler As HttpClientHandler = New HttpClientHandler()
        If proxi.SetProxi Then
#If DEBUG Then
            httpHandler.Proxy = New WebProxy($"{J.ProxiIP}:{J.ProxiPort}")
            httpHandler.UseProxy = J.SetProxi
#Else
            httpHandler.Proxy = New WebProxy($"{J.ProxiIP}:{J.ProxiPort}")
            httpHandler.UseProxy = J.SetProxi
#End If
        End If

        Dim progressHandler = New Handlers.ProgressMessageHandler(httpHandler)
        Dim QueryParams As New Dictionary(Of String, String)
        QueryParams.Add("auth_token", AuthToken)    ' AuthToken is mandatory, always add it
        QueryParams.Add("link_access", link_access)
        QueryParams.Add("page", pagetolist)
        QueryParams.Add("limit", maxResults)
        ' Images sort by image_sort_by, unlike ListAllAlbums, which uses album_sort_by with the
        ' same sort_direction.
        QueryParams.Add("sort_by", image_sort_by)
        QueryParams.Add("sort_direction", sort_direction)
        QueryParams.Add("semi_private_filter", semi_private_filter)

        Using client = New HttpClient(progressHandler)
            Using request = New HttpRequestMessage
                ' albumid fills {0} and JSONresponseformat {1} of ListAllImages_constructor1.
                request.RequestUri = New Uri($"{APIbase}{String.Format(ListAllImages_constructor1, albumid, JSONresponseformat)}{QueryParams.AsQueryString}")
                request.Headers.Add(ApiKeyHeader, ApiKey)
                request.Method = HttpMethod.Get

                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    JSON = Await response.Content.ReadAsStringAsync
                    If (response.IsSuccessStatusCode) Then
                        Dim j = JsonConvert.DeserializeObject(Of JSON.JSON_ListAllImages)(JSON)
                        j.JSON = JToken.Parse(JSON)
                        Return j
                    Else
                        Dim jerr = JsonConvert.DeserializeObject(Of JSON.JSON_error)(JSON)
                        Throw ExceptionCls.CreateException(jerr.error.error_message, jerr.error.error_code)
                    End If
                End Using
            End Using
        End Using
    End Function

#End Region

#Region "User endpoints"

    ''' <summary>
    ''' Fetches tags for a user named in the path. Unlike the listing methods, page and limit are
    ''' not parameters: they are read from the class-level PageToList and LimitResultSize, which
    ''' must be set beforehand.
    ''' </summary>
    Public Async Function User_GetUserTags(username As String) As Task(Of JSON.JSON_GetUserTags)

        Dim httpHandler As HttpClientHandler = New HttpClientHandler()
        ' This method has no DEBUG branch; the proxy logic is the same as in the others.
        If proxi.SetProxi Then
            httpHandler.Proxy = New WebProxy($"{J.ProxiIP}:{J.ProxiPort}")
            httpHandler.UseProxy = J.SetProxi
        End If

        Dim progressHandler = New Handlers.ProgressMessageHandler(httpHandler)
        Dim QueryParams As New Dictionary(Of String, String)
        QueryParams.Add("auth_token", AuthToken)    ' AuthToken is mandatory, always add it
        QueryParams.Add("link_access", link_access)
        QueryParams.Add("semi_private_filter", semi_private_filter)
        ' tags_type is sent as its ToString text, which for an enum is the member name rather than
        ' its number.
        QueryParams.Add("tags_type", tags_type.ToString)
        ' PageToList and LimitResultSize here are the class members, not the same-named parameters
        ' of ListMyImages and ListAllAlbums.
        QueryParams.Add("page", PageToList)
        QueryParams.Add("limit", LimitResultSize)

        Using client = New HttpClient(progressHandler)
            Using request = New HttpRequestMessage
                request.RequestUri = New Uri($"{APIbase}{String.Format(User_GetUserTags_constructor1, username, JSONresponseformat)}{QueryParams.AsQueryString}")
                request.Headers.Add(ApiKeyHeader, ApiKey)
                request.Method = HttpMethod.Get

                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    JSON = Await response.Content.ReadAsStringAsync
                    If (response.IsSuccessStatusCode) Then
                        Dim j = JsonConvert.DeserializeObject(Of JSON.JSON_GetUserTags)(JSON)
                        j.JSON = JToken.Parse(JSON)
                        Return j
                    Else
                        Dim jerr = JsonConvert.DeserializeObject(Of JSON.JSON_error)(JSON)

                        Throw ExceptionCls.CreateException(jerr.error.error_message, jerr.error.error_code)
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Reads usage figures for the named user; apart from auth_token every query value comes from
    ''' class-level settings.
    ''' </summary>
    Public Async Function GetUserUsage(username As String) As Task(Of JSON.JSON_GetUserUsage)
        Dim httpHandler As HttpClientHandler = New HttpClientHandler()
        If proxi.SetProxi Then
#If DEBUG Then
            httpHandler.Proxy = New WebProxy($"{J.ProxiIP}:{J.ProxiPort}")
            httpHandler.UseProxy = J.SetProxi
#Else
            httpHandler.Proxy = New WebProxy($"{J.ProxiIP}:{J.ProxiPort}")
            httpHandler.UseProxy = J.SetProxi
#End If
        End If

        Dim progressHandler = New Handlers.ProgressMessageHandler(httpHandler)
        Dim QueryParams As New Dictionary(Of String, String)
        QueryParams.Add("auth_token", AuthToken)    ' AuthToken is mandatory, always add it
        QueryParams.Add("semi_private_filter", semi_private_filter)
        QueryParams.Add("link_access", link_access)
        QueryParams.Add("keywords", KeyWords)

        Using client = New HttpClient(progressHandler)
            Using request = New HttpRequestMessage
                ' username fills {0} and the response format {1} of
                ' User_GetUserUsage_constructor1.
                request.RequestUri = New Uri($"{APIbase}{String.Format(User_GetUserUsage_constructor1, username, JSONresponseformat)}{QueryParams.AsQueryString}")
                request.Headers.Add(ApiKeyHeader, ApiKey)
                request.Method = HttpMethod.Get

                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    JSON = Await response.Content.ReadAsStringAsync
                    If (response.IsSuccessStatusCode) Then
                        Dim j = JsonConvert.DeserializeObject(Of JSON.JSON_GetUserUsage)(JSON)
                        j.JSON = JToken.Parse(JSON)
                        Return j
                    Else
                        Dim jerr = JsonConvert.DeserializeObject(Of JSON.JSON_error)(JSON)
                        Throw ExceptionCls.CreateException(jerr.error.error_message, jerr.error.error_code)
                    End If
                End Using
            End Using
        End Using
    End Function

#End Region

#Region "Image functions"
    ''' <summary>
    ''' Lists one page of the authenticated user's own images; no user name is sent, so the account
    ''' comes from AuthToken. The PageToList and LimitResultSize parameters shadow the class members
    ''' of the same names inside this method.
    ''' </summary>
    Public Async Function ListMyImages(
                                        PageToList As String,
                                        LimitResultSize As String) As Task(Of JSON.JSON_ListMyImages)

        Dim httpHandler As HttpClientHandler = New HttpClientHandler()
        If proxi.SetProxi Then
#If DEBUG Then
            httpHandler.Proxy = New WebProxy($"{J.ProxiIP}:{J.ProxiPort}")
            httpHandler.UseProxy = J.SetProxi
#Else
            httpHandler.Proxy = New WebProxy($"{J.ProxiIP}:{J.ProxiPort}")
            httpHandler.UseProxy = J.SetProxi
#End If
        End If

        Dim progressHandler = New Handlers.ProgressMessageHandler(httpHandler)
        Dim QueryParams As New Dictionary(Of String, String)
        QueryParams.Add("auth_token", AuthToken)    ' AuthToken is mandatory, always add it
        QueryParams.Add("semi_private_filter", semi_private_filter)
        QueryParams.Add("link_access", link_access)
        QueryParams.Add("page", PageToList)
        QueryParams.Add("limit", LimitResultSize)
        ' Image sort field and direction are the class-level settings also used by ListAllImages.
        QueryParams.Add("sort_by", image_sort_by)
        QueryParams.Add("sort_direction", sort_direction)

        Using client = New HttpClient(progressHandler)
            Using request = New HttpRequestMessage
                request.RequestUri = New Uri($"{APIbase}{String.Format(ListMyImages_constructor1, JSONresponseformat)}{QueryParams.AsQueryString}")
                request.Headers.Add(ApiKeyHeader, ApiKey)
                request.Method = HttpMethod.Get

                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    JSON = Await response.Content.ReadAsStringAsync
                    If (response.IsSuccessStatusCode) Then
                        Dim j = JsonConvert.DeserializeObject(Of JSON.JSON_ListMyImages)(JSON)
                        j.JSON = JToken.Parse(JSON)
                        Return j
                    Else
                        Dim jerr = JsonConvert.DeserializeObject(Of JSON.JSON_error)(JSON)

                        Throw ExceptionCls.CreateException(jerr.error.error_message, jerr.error.error_code)
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Asks the service to add an image to the account, with the template and
    ''' UpPic_optional_constructor1 forming the path and link access and semi-private filter sent as
    ''' query values.
    ''' </summary>
    Public Async Function AddImageToAccountFromURL(imageURL As String) As Task(Of JSON.JSON_AddImageToAccountFromURL)

        Dim httpHandler As HttpClientHandler = New HttpClientHandler()
        If proxi.SetProxi Then
#If DEBUG Then

            httpHandler.Proxy = New WebProxy($"{J.ProxiIP}:{J.ProxiPort}")
            httpHandler.UseProxy = J.SetProxi
#Else
            httpHandler.Proxy = New WebProxy($"{J.ProxiIP}:{J.ProxiPort}")
            httpHandler.UseProxy = J.SetProxi
#End If
        End If

        Dim progressHandler = New Handlers.ProgressMessageHandler(httpHandler)
        Dim QueryParams As New Dictionary(Of String, String)
        QueryParams.Add("auth_token", AuthToken)    ' AuthToken is mandatory, always add it
        QueryParams.Add("link_access", link_access)
        QueryParams.Add("semi_private_filter", semi_private_filter)

        Using client = New HttpClient(progressHandler)
            Using request = New HttpRequestMessage
                ' Here the response format is {0} and UpPic_optional_constructor1 fills {1}, the
                ' reverse of the id-first order the album methods use.
                request.RequestUri = New Uri($"{APIbase}{String.Format(AddImageToAccountFromURL_constructor1, JSONresponseformat, UpPic_optional_constructor1)}{QueryParams.AsQueryString}")
                request.Headers.Add(ApiKeyHeader, ApiKey)
                request.Method = HttpMethod.Get

                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    JSON = Await response.Content.ReadAsStringAsync
                    If (response.IsSuccessStatusCode) Then

                        Dim j = JsonConvert.DeserializeObject(Of JSON.JSON_AddImageToAccountFromURL)(JSON)
                        ' As in the other methods, the parsed raw document travels with the typed
                        ' result in its JSON member.
                        j.JSON = JToken.Parse(JSON)

                        Return j
                    Else
                        Dim jerr = JsonConvert.DeserializeObject(Of JSON.JSON_error)(JSON)

                        Throw ExceptionCls.CreateException(jerr.error.error_message, jerr.error.error_code)
                    End If
                End Using
            End Using
        End Using
    End Function

#End Region

End Class
