Imports System.Net.Http
Imports System.Net.Http.Handlers
Imports ImageshackSDK.Settings
Imports Newtonsoft.Json

Partial Public Class HClient
    Implements IClient

    ''' <summary>
    ''' Lists the albums of the user
    ''' </summary>
    ''' <param name="Username">Username of user</param>
    ''' <param name="ImagesReturnForEachAlbum">Number of images to return for each album</param>
    ''' <param name="IncludePrivateImages">Flag to include private images</param>
    ''' <param name="HideEmptyAlbums">Flag to hide empty albums</param>
    ''' <param name="OnlyShowPrivateAlbums">Flag to return only private albums</param>
    ''' <param name="Limit">Maximum number of albums to return</param>
    ''' <param name="OffSet">Offset of the first album to return</param>
    Public Async Function ListAllAlbums(ByVal Username As String, ByVal Optional ImagesReturnForEachAlbum As Integer = 20, ByVal Optional IncludePrivateImages As Boolean = False, ByVal Optional HideEmptyAlbums As Boolean = False, ByVal Optional OnlyShowPrivateAlbums As Boolean = False, ByVal Optional Limit As Integer = 20, ByVal Optional OffSet As Integer = 0) As Task(Of JSON.JSON_ListAllAlbums) Implements IClient.ListAllAlbums
        ' A new handler is built on every call, so proxy settings are read at call time.
        ' Disposing the HttpClient at the end of its Using block also disposes this handler
        ' chain.
        Dim handler As New HttpClientHandler
        If proxi.SetProxi Then
            ' WebProxy throws if the formatted address is not a valid URI, and that happens
            ' before any request is sent.
            handler.Proxy = New System.Net.WebProxy(String.Format(S_PROXI, S.ProxiIP, [S].ProxiPort))
            handler.UseProxy = [S].SetProxi
        End If
        Dim progressHandler = New ProgressMessageHandler(handler)
        ' The dictionary holds strings, so each Integer and Boolean is converted as it is
        ' added. Limit 20 becomes "20" and a False flag becomes "False", and that text is what
        ' the query carries.
        Dim dic = New Dictionary(Of String, String) From {{"auth_token", AuthToken}, {"image_limit", ImagesReturnForEachAlbum}, {"show_private", IncludePrivateImages}, {"hide_empty", HideEmptyAlbums}, {"only_private", OnlyShowPrivateAlbums}, {"limit", Limit}, {"offset", OffSet}}
        Using http_client As New HttpClient(progressHandler)
            Dim request_path As New HttpRequestMessage()
            ' The auth token travels in the query string, while the API key goes in a header.
            request_path.RequestUri = New Uri(APIbase & String.Format(Albums, Username) & IMSutilities.AsQueryString(dic))
            request_path.Headers.Add("X-API-KEY", ApiKey)
            request_path.Method = HttpMethod.Get
            ' ResponseContentRead makes SendAsync finish only after the whole body is
            ' buffered, so the read below does not wait on the network.
            Using Response As HttpResponseMessage = Await http_client.SendAsync(request_path, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                ' The body is read before the status check because both branches need it: the
                ' success branch for the result, and the error branch for the service's error
                ' object.
                Dim responseString = Await Response.Content.ReadAsStringAsync()
                If Response.IsSuccessStatusCode = True Then
                    Dim res = JsonConvert.DeserializeObject(Of JSON.JSON_ListAllAlbums)(responseString)
                    ' The body is parsed a second time into a JToken so callers keep the whole
                    ' reply, including fields the typed class does not map.
                    res.JSON = Newtonsoft.Json.Linq.JToken.Parse(responseString)
                    Return res
                Else
                    ' Error replies are expected to carry an error object. A body that is not
                    ' valid JSON makes DeserializeObject throw its own exception instead of
                    ' the service error.
                    Dim error_result = JsonConvert.DeserializeObject(Of JSON.JSON_error)(responseString)
                    ' The error code is converted to text because CreateException takes it as
                    ' a String.
                    Throw ExceptionCls.CreateException(error_result.error.error_message, CStr(error_result.error.error_code))
                End If
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Lists the images of the user
    ''' </summary>
    ''' <param name="Username">Username of user</param>
    ''' <param name="HideImagesFromAlbums">Flag to hide images that are in albums</param>
    ''' <param name="IncludePrivateImages">Flag to include private images</param>
    ''' <param name="IncludeDeletedImages">Flag to include deleted images</param>
    ''' <param name="OnlyShowPrivateImages">Flag to return only private images</param>
    ''' <param name="Limit">Maximum number of images to return</param>
    ''' <param name="OffSet">Offset of the first image to return</param>
    Public Async Function ListAllImages(ByVal Username As String, ByVal Optional HideImagesFromAlbums As Boolean = True, ByVal Optional IncludePrivateImages As Boolean = False, ByVal Optional IncludeDeletedImages As Boolean = False, ByVal Optional OnlyShowPrivateImages As Boolean = False, ByVal Optional Limit As Integer = 20, ByVal Optional OffSet As Integer = 0) As Task(Of JSON.JSON_ListAllImages) Implements IClient.ListAllImages
        ' Follows the same steps as ListAllAlbums; only the path and the query keys differ.
        Dim handler As New HttpClientHandler
        If proxi.SetProxi Then
            handler.Proxy = New System.Net.WebProxy(String.Format(S_PROXI, S.ProxiIP, [S].ProxiPort))
            handler.UseProxy = [S].SetProxi
        End If
        Dim progressHandler = New ProgressMessageHandler(handler)
        ' HideImagesFromAlbums defaults to True, so unless the caller says otherwise,
        ' hide_album_images=True is sent.
        Dim dic = New Dictionary(Of String, String) From {{"auth_token", AuthToken}, {"hide_album_images", HideImagesFromAlbums}, {"show_private", IncludePrivateImages}, {"show_deleted", IncludeDeletedImages}, {"only_private", OnlyShowPrivateImages}, {"limit", Limit}, {"offset", OffSet}}
        Using http_client As New HttpClient(progressHandler)
            Dim request_path As New HttpRequestMessage()
            request_path.RequestUri = New Uri(APIbase & String.Format(Images, Username) & IMSutilities.AsQueryString(dic))
            request_path.Headers.Add("X-API-KEY", ApiKey)
            request_path.Method = HttpMethod.Get
            Using Response As HttpResponseMessage = Await http_client.SendAsync(request_path, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Dim responseString = Await Response.Content.ReadAsStringAsync()
                If Response.IsSuccessStatusCode = True Then
                    Dim res = JsonConvert.DeserializeObject(Of JSON.JSON_ListAllImages)(responseString)
                    res.JSON = Newtonsoft.Json.Linq.JToken.Parse(responseString)
                    Return res
                Else
                    Dim error_result = JsonConvert.DeserializeObject(Of JSON.JSON_error)(responseString)
                    Throw ExceptionCls.CreateException(error_result.error.error_message, CStr(error_result.error.error_code))
                End If
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Lists the tags of the user
    ''' </summary>
    ''' <param name="Username">Username of user</param>
    ''' <param name="Limit">Maximum number of tags to return</param>
    ''' <param name="OffSet">Offset of the first tag to return</param>
    ''' <param name="Sort">Sorting order based on Sort enum</param>
    ''' <param name="NumberOfImagesToReturnForeachTag">Number of images to return for each tag</param>
    ''' <param name="ReturnAllTagsStartingWith">Return only the tags starting with this text</param>
    Public Async Function UserTags(ByVal Username As String, ByVal Optional Limit As Integer = 20, ByVal Optional OffSet As Integer = 0, ByVal Optional Sort As IMSutilities.Sort = IMSutilities.Sort.asc, ByVal Optional NumberOfImagesToReturnForeachTag As String = Nothing, ByVal Optional ReturnAllTagsStartingWith As String = Nothing) As Task(Of JSON.JSON_GetUserTags) Implements IClient.UserTags
        ' Follows the same steps as ListAllAlbums; only the path and the query keys differ.
        Dim handler As New HttpClientHandler
        If proxi.SetProxi Then
            handler.Proxy = New System.Net.WebProxy(String.Format(S_PROXI, S.ProxiIP, [S].ProxiPort))
            handler.UseProxy = [S].SetProxi
        End If
        Dim progressHandler = New ProgressMessageHandler(handler)
        ' Sort.ToString sends the enum member's name, so the default gives sort=asc. The two
        ' String parameters go in as given, including Nothing.
        Dim dic = New Dictionary(Of String, String) From {{"auth_token", AuthToken}, {"limit", Limit}, {"offset", OffSet}, {"sort", Sort.ToString}, {"image_limit", NumberOfImagesToReturnForeachTag}, {"starts_with", ReturnAllTagsStartingWith}}
        Using http_client As New HttpClient(progressHandler)
            Dim request_path As New HttpRequestMessage()
            request_path.RequestUri = New Uri(APIbase & String.Format(Settings.UserTags, Username) & IMSutilities.AsQueryString(dic))
            request_path.Headers.Add("X-API-KEY", ApiKey)
            request_path.Method = HttpMethod.Get
            Using Response As HttpResponseMessage = Await http_client.SendAsync(request_path, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Dim responseString = Await Response.Content.ReadAsStringAsync()
                If Response.IsSuccessStatusCode = True Then
                    Dim res = JsonConvert.DeserializeObject(Of JSON.JSON_GetUserTags)(responseString)
                    res.JSON = Newtonsoft.Json.Linq.JToken.Parse(responseString)
                    Return res
                Else
                    Dim error_result = JsonConvert.DeserializeObject(Of JSON.JSON_error)(responseString)
                    Throw ExceptionCls.CreateException(error_result.error.error_message, CStr(error_result.error.error_code))
                End If
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Get information about the usage of the user
    ''' </summary>
    ''' <param name="Username">Username of user</param>
    ''' <param name="HideEmptyAlbumsFromCounter">Flag to leave empty albums out of the counter</param>
    ''' <param name="ShowPrivateImagesInCounter">Flag to count private images</param>
    ''' <param name="ShowDeletedImagesInCounter">Flag to count deleted images</param>
    Public Async Function UserUsage(ByVal Username As String, ByVal Optional HideEmptyAlbumsFromCounter As Boolean = True, ByVal Optional ShowPrivateImagesInCounter As Boolean = False, ByVal Optional ShowDeletedImagesInCounter As Boolean = False) As Task(Of JSON.JSON_GetUserUsage) Implements IClient.UserUsage
        ' Follows the same steps as ListAllAlbums, with no paging keys in the query.
        Dim handler As New HttpClientHandler
        If proxi.SetProxi Then
            handler.Proxy = New System.Net.WebProxy(String.Format(S_PROXI, S.ProxiIP, [S].ProxiPort))
            handler.UseProxy = [S].SetProxi
        End If
        Dim progressHandler = New ProgressMessageHandler(handler)
        ' HideEmptyAlbumsFromCounter defaults to True, so by default empty albums are left out
        ' of the counter the service returns.
        Dim dic = New Dictionary(Of String, String) From {{"auth_token", AuthToken}, {"hide_empty", HideEmptyAlbumsFromCounter}, {"show_private", ShowPrivateImagesInCounter}, {"show_deleted", ShowDeletedImagesInCounter}}
        Using http_client As New HttpClient(progressHandler)
            Dim request_path As New HttpRequestMessage()
            request_path.RequestUri = New Uri(APIbase & String.Format(Usage, Username) & IMSutilities.AsQueryString(dic))
            request_path.Headers.Add("X-API-KEY", ApiKey)
            request_path.Method = HttpMethod.Get
            Using Response As HttpResponseMessage = Await http_client.SendAsync(request_path, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Dim responseString = Await Response.Content.ReadAsStringAsync()
                If Response.IsSuccessStatusCode = True Then
                    Dim res = JsonConvert.DeserializeObject(Of JSON.JSON_GetUserUsage)(responseString)
                    res.JSON = Newtonsoft.Json.Linq.JToken.Parse(responseString)
                    Return res
                Else
                    Dim error_result = JsonConvert.DeserializeObject(Of JSON.JSON_error)(responseString)
                    Throw ExceptionCls.CreateException(error_result.error.error_message, CStr(error_result.error.error_code))
                End If
            End Using
        End Using
    End Function
End Class
