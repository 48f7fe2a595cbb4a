Imports System.Net
Imports System.Net.Http
Imports System.Threading.Tasks
Namespace PrireLor.ZohoDocsSDK
''' <summary>
''' Each method turns its arguments into query-string parameters and sends one request with a new
''' HttpClient. It then returns the typed reply with its raw JSON attached, or throws the exception
''' built by ExceptionCls. No state is kept between calls except the process-wide TLS setting that
''' each method writes.
''' </summary>
Partial Public Class Sharing
    Implements ISharing
    ''' <summary>
    ''' Share your folders with other users.
    ''' </summary>
    ''' <param name="users_list">Email IDs of the viewers/editors separated by commas(','). Maximum of 24 users.</param>
    ''' <param name="folder_ids">Folder IDs of the folders which are to be shared separated by commas (','). Maximum of 50 ids.</param>
    ''' <param name="role_info">Specifies the which permission users have for the shared folders. You can give edit or view permission.</param>
    ''' <param name="access_success_url">Specifies the URL of the access shared page to be redirected when the folder is shared successfully. You can also use the default URL.</param>
    ''' <param name="access_failure_url">Specifies the URL of the access shared page to be redirected when the folder sharing is failed. You can also use the default URL.</param>
    Async Function ShareFolders(
        users_list As IEnumerable(Of String),
        folder_ids As IEnumerable(Of String),
        role_info As Enums.Sharing_RolesInfo,
        Optional ByVal access_success_url As Object = Nothing,
        Optional ByVal access_failure_url As String = Nothing
        ) As Task(Of JSON.JSON_ShareFolders) Implements ISharing.ShareFolders
        ' This assignment is process-wide and replaces the whole protocol set. Every later
        ' connection made through ServicePointManager in the process is limited to TLS 1.2, not
        ' only this one. It has to run before SendAsync, because .NET Framework 4.5.2 does not
        ' offer TLS 1.2 by default.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        ' Dictionary.Add throws ArgumentException on a repeated key, so each parameter name may be
        ' added only once. Optional values are guarded with an If, so an absent value leaves its
        ' key out entirely.
        Dim URLHeaderParameters As New Dictionary(Of String, String)
        URLHeaderParameters.Add(Literal.scope, Literal.DocsAPI)
        ' The token is read each time the method runs, so a token replaced between calls is used
        ' by the next request. It travels in the URL along with every other parameter.
        URLHeaderParameters.Add(Literal.authtoken, Zoho.Tokens.AccessToken.Token)
        ' String.Join throws ArgumentNullException when the sequence is Nothing, and gives an
        ' empty value for an empty sequence. Example: folder IDs {"101", "102"} become "101,102".
        ' The counts named in the parameter descriptions are left to the server to enforce.
        URLHeaderParameters.Add(Literal.folder_ids, String.Join(Literal.comma, folder_ids))
        URLHeaderParameters.Add(Literal.users_list, String.Join(Literal.comma, users_list))
        ' ToString sends the enum member name, not its number, so renaming a member of
        ' Sharing_RolesInfo changes what the server receives.
        URLHeaderParameters.Add(Literal.role_info, role_info.ToString)
        ' access_success_url is always added, even when it is Nothing, while access_failure_url is
        ' added only when given.
        URLHeaderParameters.Add(Literal.access_success_url, access_success_url)
        If Not access_failure_url Is Nothing Then URLHeaderParameters.Add(Literal.access_failure_url, access_failure_url)
        Using client As New HttpClient
            Using request As New HttpRequestMessage
                ' All parameters, the token included, go in the query string, and the POST request
                ' carries no body.
                request.RequestUri = New Uri(Literal.URLbase & "/space/share_folders?" & ZhOutilities.QueryStr(URLHeaderParameters))
                request.Method = HttpMethod.Post
                ' ResponseContentRead makes SendAsync complete only once the whole body is
                ' buffered, so the read below does not wait on the network again. A non-success
                ' status does not throw here; it is handled after the body has been read.
                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Using content As HttpContent = response.Content
                        Dim JSONString As String = Await content.ReadAsStringAsync
                        ' The body is deserialized before the status is checked, so a failed call
                        ' can still report the server's own message. A body that is not valid JSON
                        ' makes this line throw before any status check. An empty body yields
                        ' Nothing, and the member access in either branch then throws
                        ' NullReferenceException.
                        Dim objectdeserialized As JSON.JSON_ShareFolders = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_ShareFolders)(JSONString)
                        If response.IsSuccessStatusCode Then
                            ' The text is parsed a second time and kept on the result, so callers
                            ' can read fields that the typed class does not map.
                            objectdeserialized.JSON = Newtonsoft.Json.Linq.JToken.Parse(JSONString)
                            Return objectdeserialized
                        Else
                            ' The message comes from the reply body, not from the HTTP reason
                            ' phrase, and the status code is passed with it so callers can tell
                            ' failures apart.
                            Throw ExceptionCls.CreateException(objectdeserialized.ResultMessage, response.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Unshare folders that were already shared with users via Docs.
    ''' </summary>
    ''' <param name="folder_id">Specifies the ID of the folder which is already shared and is to be unshared.</param>
    ''' <param name="users_list">Email IDs of the users the folder is to be unshared with, sent separated by commas(',').</param>
    Async Function UnShareFolder(
        folder_id As String,
        users_list As IEnumerable(Of String)
    ) As Task(Of JSON.JSON_UnShareFolder) Implements ISharing.UnShareFolder
        ' This is the same process-wide TLS setting as in ShareFolders, and it must stay ahead of
        ' the send.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim URLHeaderParameters As New Dictionary(Of String, String)
        URLHeaderParameters.Add(Literal.scope, Literal.DocsAPI)
        URLHeaderParameters.Add(Literal.authtoken, Zoho.Tokens.AccessToken.Token)
        ' Only one folder is handled per call. users_list is joined with commas under the same
        ' rules as in ShareFolders.
        URLHeaderParameters.Add(Literal.folder_id, folder_id)
        URLHeaderParameters.Add(Literal.users_list, String.Join(Literal.comma, users_list))
        Using client As New HttpClient
            Using request As New HttpRequestMessage
                request.RequestUri = New Uri(Literal.URLbase & "/space/unshare_folder?" & ZhOutilities.QueryStr(URLHeaderParameters))
                request.Method = HttpMethod.Post
                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Using content As HttpContent = response.Content
                        Dim JSONString As String = Await content.ReadAsStringAsync
                        Dim objectdeserialized As JSON.JSON_UnShareFolder = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_UnShareFolder)(JSONString)
                        If response.IsSuccessStatusCode Then
                            objectdeserialized.JSON = Newtonsoft.Json.Linq.JToken.Parse(JSONString)
                            Return objectdeserialized
                        Else
                            Throw ExceptionCls.CreateException(objectdeserialized.ResultMessage, response.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Using
    End Function
    ''' <summary>
    '''  This API offers the ability to create/fetch a publicly accessible link for a folder in docs.
    ''' </summary>
    ''' <param name="folder_id">Specifies the folder ID of the required folder that needs to be shared</param>
    ''' <param name="parent_id">Specifies the ID of the parent folder, sent only when given.</param>
    ''' <param name="role_info">Specifies the which permission users of the link have.</param>
    ''' <param name="external_link_password">Specifies the password required to access the shared item.</param>
    Async Function GetGeneralPublicLink(
        Optional ByVal folder_id As String = Nothing,
        Optional ByVal parent_id As String = Nothing,
        Optional ByVal role_info As Enums.Sharing_RolesInfo = Nothing,
        Optional ByVal external_link_password As String = Nothing
        ) As Task(Of JSON.JSON_PublicFileFolder) Implements ISharing.GetGeneralPublicLink
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim URLHeaderParameters As New Dictionary(Of String, String)
        URLHeaderParameters.Add(Literal.scope, Literal.DocsAPI)
        URLHeaderParameters.Add(Literal.authtoken, Zoho.Tokens.AccessToken.Token)
        ' folder_id is always added, even when left as Nothing. Only parent_id and
        ' external_link_password are omitted when absent.
        URLHeaderParameters.Add(Literal.folder_id, folder_id)
        ' The action value selects the operation. GetGeneralPublicLink, EnableGeneralPublicLink
        ' and DisableGeneralPublicLink all post to the same itemdetails path and differ only in
        ' this value and the IDs sent.
        URLHeaderParameters.Add(Literal.action, Literal.get_publiclink)
        ' When role_info is omitted it holds the enum value 0. ToString then sends the name of the
        ' member with that value, or "0" if Sharing_RolesInfo has no such member.
        URLHeaderParameters.Add(Literal.role_info, role_info.ToString)
        If Not parent_id Is Nothing Then URLHeaderParameters.Add(Literal.parent_id, parent_id)
        ' The password is sent in the query string, so it is part of the request URL.
        If Not external_link_password Is Nothing Then URLHeaderParameters.Add(Literal.external_link_password, external_link_password)
        Using client As New HttpClient
            Using request As New HttpRequestMessage
                request.RequestUri = New Uri(Literal.URLbase & "/files/publiclink/itemdetails?" & ZhOutilities.QueryStr(URLHeaderParameters))
                request.Method = HttpMethod.Post
                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Using content As HttpContent = response.Content
                        Dim JSONString As String = Await content.ReadAsStringAsync
                        Dim objectdeserialized As JSON.JSON_PublicFileFolder = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_PublicFileFolder)(JSONString)
                        If response.IsSuccessStatusCode Then
                            objectdeserialized.JSON = Newtonsoft.Json.Linq.JToken.Parse(JSONString)
                            Return objectdeserialized
                        Else
                            Throw ExceptionCls.CreateException(objectdeserialized.ResultMessage, response.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Using
    End Function
    ''' <summary>
    '''  This API offers the ability to enable a publicly accessible link for a folder in docs.
    ''' </summary>
    ''' <param name="folder_id">Specifies the folder ID of the required folder that needs to be shared</param>
    Async Function EnableGeneralPublicLink(
        Optional ByVal folder_id As String = Nothing
        ) As Task(Of JSON.JSON_PublicFileFolder) Implements ISharing.EnableGeneralPublicLink
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim URLHeaderParameters As New Dictionary(Of String, String)
        URLHeaderParameters.Add(Literal.scope, Literal.DocsAPI)
        URLHeaderParameters.Add(Literal.authtoken, Zoho.Tokens.AccessToken.Token)
        ' Unlike GetGeneralPublicLink, no role_info or password is sent here, only the ID and the
        ' action.
        URLHeaderParameters.Add(Literal.folder_id, folder_id)
        URLHeaderParameters.Add(Literal.action, Literal.enable_publiclink)
        Using client As New HttpClient
            Using request As New HttpRequestMessage
                request.RequestUri = New Uri(Literal.URLbase & "/files/publiclink/itemdetails?" & ZhOutilities.QueryStr(URLHeaderParameters))
                request.Method = HttpMethod.Post
                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Using content As HttpContent = response.Content
                        Dim JSONString As String = Await content.ReadAsStringAsync
                        Dim objectdeserialized As JSON.JSON_PublicFileFolder = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_PublicFileFolder)(JSONString)
                        If response.IsSuccessStatusCode Then
                            objectdeserialized.JSON = Newtonsoft.Json.Linq.JToken.Parse(JSONString)
                            Return objectdeserialized
                        Else
                            Throw ExceptionCls.CreateException(objectdeserialized.ResultMessage, response.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Using
    End Function
    ''' <summary>
    '''  This API offers the ability to disable a publicly accessible link for a file/folder in docs.
    ''' </summary>
    ''' <param name="file_id">Specifies the file ID of the required file that needs to be unshared</param>
    ''' <param name="folder_id">Specifies the folder ID of the required folder that needs to be unshared</param>
    Async Function DisableGeneralPublicLink(
        Optional ByVal file_id As String = Nothing,
        Optional ByVal folder_id As String = Nothing
        ) As Task(Of JSON.JSON_PublicFileFolder) Implements ISharing.DisableGeneralPublicLink
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim URLHeaderParameters As New Dictionary(Of String, String)
        URLHeaderParameters.Add(Literal.scope, Literal.DocsAPI)
        URLHeaderParameters.Add(Literal.authtoken, Zoho.Tokens.AccessToken.Token)
        ' file_id is always added and folder_id only when given. A call made with only folder_id
        ' therefore still sends a file_id key, with a Nothing value.
        URLHeaderParameters.Add(Literal.file_id, file_id)
        URLHeaderParameters.Add(Literal.action, Literal.disable_publiclink)
        If Not folder_id Is Nothing Then URLHeaderParameters.Add(Literal.folder_id, folder_id)
        Using client As New HttpClient
            Using request As New HttpRequestMessage
                request.RequestUri = New Uri(Literal.URLbase & "/files/publiclink/itemdetails?" & ZhOutilities.QueryStr(URLHeaderParameters))
                request.Method = HttpMethod.Post
                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Using content As HttpContent = response.Content
                        Dim JSONString As String = Await content.ReadAsStringAsync
                        Dim objectdeserialized As JSON.JSON_PublicFileFolder = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_PublicFileFolder)(JSONString)
                        If response.IsSuccessStatusCode Then
                            objectdeserialized.JSON = Newtonsoft.Json.Linq.JToken.Parse(JSONString)
                            Return objectdeserialized
                        Else
                            Throw ExceptionCls.CreateException(objectdeserialized.ResultMessage, response.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Get the shared info of a particular folder using folderID.
    ''' This JSON contains the shared info of the folder
    ''' </summary>
    ''' <param name="folder_id">Specifies the folder ID of the required folder whose shared details must be retrieved.</param>
    ''' <returns> Returns the shared folders path & entities along with the users & groups details</returns>
    Async Function GetSharedDetails(
        folder_id As String
    ) As Task(Of JSON.JSON_SharedDetails) Implements ISharing.GetSharedDetails
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim URLHeaderParameters As New Dictionary(Of String, String)
        URLHeaderParameters.Add(Literal.scope, Literal.DocsAPI)
        URLHeaderParameters.Add(Literal.authtoken, Zoho.Tokens.AccessToken.Token)
        URLHeaderParameters.Add(Literal.folder_id, folder_id)
        Using client As New HttpClient
            Using request As New HttpRequestMessage
                ' This is a GET request, but the parameters are carried in the query string the
                ' same way as in the POST calls.
                request.RequestUri = New Uri(Literal.URLbase & "/folders/getshareddetails?" & ZhOutilities.QueryStr(URLHeaderParameters))
                request.Method = HttpMethod.Get
                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Using content As HttpContent = response.Content
                        Dim JSONString As String = Await content.ReadAsStringAsync
                        Dim objectdeserialized As JSON.JSON_SharedDetails = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_SharedDetails)(JSONString)
                        If response.IsSuccessStatusCode Then
                            objectdeserialized.JSON = Newtonsoft.Json.Linq.JToken.Parse(JSONString)
                            Return objectdeserialized
                        Else
                            ' The failure text is read from response.message instead of
                            ' ResultMessage, because JSON_SharedDetails maps it there. A reply
                            ' without a response object throws NullReferenceException here rather
                            ' than the API error.
                            Throw ExceptionCls.CreateException(objectdeserialized.response.message, response.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Using
    End Function
    ''' <summary>
    '''  This method is used to share files that are being shared to the user in "shared with me" tab to the other users.
    ''' </summary>
    ''' <param name="users_list">Email IDs of the viewers/editors separated by commas(','). Maximum of 24 users.</param>
    ''' <param name="file_ids">File IDs of the files which are to be shared separated by commas (','). Maximum of 25 ids.</param>
    ''' <param name="role_info">Specifies the which permission users have for the shared files. You can give edit or view permission.</param>
    ''' <param name="access_success_url">Specifies the URL of the access shared page to be redirected when the file is shared successfully. You can also use the default URL.</param>
    ''' <param name="access_failure_url">Specifies the URL of the access shared page to be redirected when the file sharing is failed. You can also use the default URL.</param>
    Async Function ShareFiles(
        users_list As IEnumerable(Of String),
        file_ids As IEnumerable(Of String),
        role_info As Enums.Sharing_RolesInfo,
        Optional ByVal access_success_url As Object = Nothing,
        Optional ByVal access_failure_url As String = Nothing
        ) As Task(Of JSON.JSON_ShareFiles) Implements ISharing.ShareFiles
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim URLHeaderParameters As New Dictionary(Of String, String)
        URLHeaderParameters.Add(Literal.scope, Literal.DocsAPI)
        URLHeaderParameters.Add(Literal.authtoken, Zoho.Tokens.AccessToken.Token)
        ' The same joining rules as in ShareFolders apply: Nothing throws, and an empty sequence
        ' sends an empty value.
        URLHeaderParameters.Add(Literal.file_ids, String.Join(Literal.comma, file_ids))
        URLHeaderParameters.Add(Literal.users_list, String.Join(Literal.comma, users_list))
        URLHeaderParameters.Add(Literal.role_info, role_info.ToString)
        ' As in ShareFolders, access_success_url is always added, and access_failure_url only when
        ' given.
        URLHeaderParameters.Add(Literal.access_success_url, access_success_url)
        If Not access_failure_url Is Nothing Then URLHeaderParameters.Add(Literal.access_failure_url, access_failure_url)
        Using client As New HttpClient
            Using request As New HttpRequestMessage
                request.RequestUri = New Uri(Literal.URLbase & "/space/share_folders?" & ZhOutilities.QueryStr(URLHeaderParameters))
                request.Method = HttpMethod.Post
                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Using content As HttpContent = response.Content
                        Dim JSONString As String = Await content.ReadAsStringAsync
                        Dim objectdeserialized As JSON.JSON_ShareFiles = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_ShareFiles)(JSONString)
                        If response.IsSuccessStatusCode Then
                            objectdeserialized.JSON = Newtonsoft.Json.Linq.JToken.Parse(JSONString)
                            Return objectdeserialized
                        Else
                            Throw ExceptionCls.CreateException(objectdeserialized.ResultMessage, response.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Using
    End Function
    ''' <summary>
    '''  If you want to unshare the files which were already shared with users.
    ''' </summary>
    ''' <param name="file_id">Specifies the ID of the file which is already shared and is to be unshared.</param>
    ''' <param name="users_list">Email IDs of the users the file is to be unshared with, sent separated by commas(',').</param>
    Async Function UnShareFile(
        file_id As String,
        users_list As IEnumerable(Of String)
    ) As Task(Of JSON.JSON_UnShareFile) Implements ISharing.UnShareFile
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim URLHeaderParameters As New Dictionary(Of String, String)
        URLHeaderParameters.Add(Literal.scope, Literal.DocsAPI)
        URLHeaderParameters.Add(Literal.authtoken, Zoho.Tokens.AccessToken.Token)
        ' Only one file is handled per call, while users_list may hold several addresses joined
        ' with commas.
        URLHeaderParameters.Add(Literal.file_id, file_id)
        URLHeaderParameters.Add(Literal.users_list, String.Join(Literal.comma, users_list))
        Using client As New HttpClient
            Using request As New HttpRequestMessage
                request.RequestUri = New Uri(Literal.URLbase & "/space/unshare_folder?" & ZhOutilities.QueryStr(URLHeaderParameters))
                request.Method = HttpMethod.Post
                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Using content As HttpContent = response.Content
                        Dim JSONString As String = Await content.ReadAsStringAsync
                        Dim objectdeserialized As JSON.JSON_UnShareFile = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_UnShareFile)(JSONString)
                        If response.IsSuccessStatusCode Then
                            objectdeserialized.JSON = Newtonsoft.Json.Linq.JToken.Parse(JSONString)
                            Return objectdeserialized
                        Else
                            Throw ExceptionCls.CreateException(objectdeserialized.ResultMessage, response.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Using
    End Function
    ''' <summary>
    '''  This API offers the ability to create/fetch a publicly accessible link for an file that was shared to the user via Shared with me tab in docs.
    ''' </summary>
    ''' <param name="file_id">Specifies the file ID of the required file that needs to be shared</param>
    ''' <param name="parent_id">Specifies the folder ID in which the required file is present</param>
    ''' <param name="role_info">Specifies the which permission users of the link have.</param>
    ''' <param name="external_link_password">Specifies the password required to access the shared file.</param>
    Async Function GetGeneralPublicLinkForSharedWithMeFile(
        Optional ByVal file_id As String = Nothing,
        Optional ByVal parent_id As String = Nothing,
        Optional ByVal role_info As Enums.Sharing_RolesInfo = Nothing,
        Optional ByVal external_link_password As String = Nothing
        ) As Task(Of JSON.JSON_PublicFileFolder) Implements ISharing.GetGeneralPublicLinkForSharedWithMeFile
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim URLHeaderParameters As New Dictionary(Of String, String)
        URLHeaderParameters.Add(Literal.scope, Literal.DocsAPI)
        URLHeaderParameters.Add(Literal.authtoken, Zoho.Tokens.AccessToken.Token)
        URLHeaderParameters.Add(Literal.file_id, file_id)
        URLHeaderParameters.Add(Literal.action, Literal.get_publiclink)
        ' An omitted role_info sends the name of the enum member with value 0, as in
        ' GetGeneralPublicLink.
        URLHeaderParameters.Add(Literal.role_info, role_info.ToString)
        ' Here parent_id and external_link_password are always added, with a Nothing value when
        ' not given. GetGeneralPublicLink, by contrast, leaves them out.
        URLHeaderParameters.Add(Literal.parent_id, parent_id)
        URLHeaderParameters.Add(Literal.external_link_password, external_link_password)
        Using client As New HttpClient
            Using request As New HttpRequestMessage
                request.RequestUri = New Uri(Literal.URLbase & "/files/publiclink/itemdetails?" & ZhOutilities.QueryStr(URLHeaderParameters))
                request.Method = HttpMethod.Post
                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Using content As HttpContent = response.Content
                        Dim JSONString As String = Await content.ReadAsStringAsync
                        Dim objectdeserialized As JSON.JSON_PublicFileFolder = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_PublicFileFolder)(JSONString)
                        If response.IsSuccessStatusCode Then
                            objectdeserialized.JSON = Newtonsoft.Json.Linq.JToken.Parse(JSONString)
                            Return objectdeserialized
                        Else
                            Throw ExceptionCls.CreateException(objectdeserialized.ResultMessage, response.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Using
    End Function
    ''' <summary>
    '''  This API offers the ability to enable a publicly accessible link for an file that was shared to the user via Shared with me tab in docs.
    ''' </summary>
    ''' <param name="file_id">Specifies the file ID of the required file that needs to be shared</param>
    Async Function EnableGeneralPublicLinkForSharedWithMeFile(
        Optional ByVal file_id As String = Nothing
        ) As Task(Of JSON.JSON_PublicFileFolder) Implements ISharing.EnableGeneralPublicLinkForSharedWithMeFile
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim URLHeaderParameters As New Dictionary(Of String, String)
        URLHeaderParameters.Add(Literal.scope, Literal.DocsAPI)
        URLHeaderParameters.Add(Literal.authtoken, Zoho.Tokens.AccessToken.Token)
        ' Only the file ID and the enable action are sent, with no role or password.
        URLHeaderParameters.Add(Literal.file_id, file_id)
        URLHeaderParameters.Add(Literal.action, Literal.enable_publiclink)
        Using client As New HttpClient
            Using request As New HttpRequestMessage
                request.RequestUri = New Uri(Literal.URLbase & "/files/publiclink/itemdetails?" & ZhOutilities.QueryStr(URLHeaderParameters))
                request.Method = HttpMethod.Post
                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Using content As HttpContent = response.Content
                        Dim JSONString As String = Await content.ReadAsStringAsync
                        Dim objectdeserialized As JSON.JSON_PublicFileFolder = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_PublicFileFolder)(JSONString)
                        If response.IsSuccessStatusCode Then
                            objectdeserialized.JSON = Newtonsoft.Json.Linq.JToken.Parse(JSONString)
                            Return objectdeserialized
                        Else
                            Throw ExceptionCls.CreateException(objectdeserialized.ResultMessage, response.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Get the shared info of a particular file using fileID.
    ''' This JSON contains the shared info of the file
    ''' </summary>
    ''' <param name="file_id">Specifies the file ID of the required file whose shared details must be retrieved.</param>
    ''' <returns> Returns the shared path & entities along with the users & groups details</returns>
    Async Function GetSharedDetailsForFile(
        file_id As String
    ) As Task(Of JSON.JSON_SharedDetails) Implements ISharing.GetSharedDetailsForFile
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim URLHeaderParameters As New Dictionary(Of String, String)
        URLHeaderParameters.Add(Literal.scope, Literal.DocsAPI)
        URLHeaderParameters.Add(Literal.authtoken, Zoho.Tokens.AccessToken.Token)
        ' The file ID is sent under the file_id key to the same getshareddetails path that is used
        ' for folders.
        URLHeaderParameters.Add(Literal.file_id, file_id)
        Using client As New HttpClient
            Using request As New HttpRequestMessage
                request.RequestUri = New Uri(Literal.URLbase & "/folders/getshareddetails?" & ZhOutilities.QueryStr(URLHeaderParameters))
                request.Method = HttpMethod.Get
                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Using content As HttpContent = response.Content
                        Dim JSONString As String = Await content.ReadAsStringAsync
                        Dim objectdeserialized As JSON.JSON_SharedDetails = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_SharedDetails)(JSONString)
                        If response.IsSuccessStatusCode Then
                            objectdeserialized.JSON = Newtonsoft.Json.Linq.JToken.Parse(JSONString)
                            Return objectdeserialized
                        Else
                            ' The message is taken from the same source as in GetSharedDetails,
                            ' for the same reason.
                            Throw ExceptionCls.CreateException(objectdeserialized.response.message, response.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Using
    End Function
    ''' <summary>
    '''  This API offers the ability to disable a publicly accessible link for an file that was shared to the user via Shared with me tab in docs.
    ''' </summary>
    ''' <param name="file_id">Specifies the file ID of the required file that needs to be unshared</param>
    ''' <param name="folder_id">Specifies the folder ID in which the required file is present</param>
    Async Function DisableGeneralPublicLinkForSharedWithMeFile(
        Optional ByVal file_id As String = Nothing,
        Optional ByVal folder_id As String = Nothing
        ) As Task(Of JSON.JSON_PublicFileFolder) Implements ISharing.DisableGeneralPublicLinkForSharedWithMeFile
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim URLHeaderParameters As New Dictionary(Of String, String)
        URLHeaderParameters.Add(Literal.scope, Literal.DocsAPI)
        URLHeaderParameters.Add(Literal.authtoken, Zoho.Tokens.AccessToken.Token)
        URLHeaderParameters.Add(Literal.file_id, file_id)
        URLHeaderParameters.Add(Literal.action, Literal.disable_publiclink)
        ' folder_id is sent only when given, while file_id is always sent, even when it is
        ' Nothing.
        If Not folder_id Is Nothing Then URLHeaderParameters.Add(Literal.folder_id, folder_id)
        Using client As New HttpClient
            Using request As New HttpRequestMessage
                request.RequestUri = New Uri(Literal.URLbase & "/files/publiclink/itemdetails?" & ZhOutilities.QueryStr(URLHeaderParameters))
                request.Method = HttpMethod.Post
                Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                    Using content As HttpContent = response.Content
                        Dim JSONString As String = Await content.ReadAsStringAsync
                        Dim objectdeserialized As JSON.JSON_PublicFileFolder = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JSON.JSON_PublicFileFolder)(JSONString)
                        If response.IsSuccessStatusCode Then
                            objectdeserialized.JSON = Newtonsoft.Json.Linq.JToken.Parse(JSONString)
                            Return objectdeserialized
                        Else
                            Throw ExceptionCls.CreateException(objectdeserialized.ResultMessage, response.StatusCode)
                        End If
                    End Using
                End Using
            End Using
        End Using
    End Function
End Class
End Namespace
