' Wraps the sharing endpoints of the Zoho Docs REST API. Each API method builds a URL from
' AuthCls.org_id plus an ApiEndPoints template, replacing its {folder_id} or {file_id}
' placeholder, assembles a JSON body by hand where one is needed, and sends it through the shared
' AuthCls.ZohoApiClient. Successful replies are deserialized into a typed result that also keeps
' the raw parsed JSON, and failures are raised as a WebException. Public links take a separate
' path: ListPublicLink fetches the link page with TcpClientHttpRequest and reads JSON embedded in
' an HTML comment, and DownloadPublicFile calls it to find the real download URL before streaming
' the file to disk.
Imports System.IO
Imports System.Threading
Imports System.Net
Imports PrireLor.ZohoDocsSDK.PrireLorTek
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports System.Net.Http.Handlers
Imports System.Text.RegularExpressions
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports PrireLor.ZohoDocsSDK.JSON

Namespace PrireLor.ZohoDocsSDK
Partial Public Class Sharing
    Implements ISharing

    ''' <summary>
    ''' Shares several folders with several recipients in one request. Every folder goes into the
    ''' share array and every email into the to array, while only the first folder ID fills the URL
    ''' placeholder, so the call needs at least one folder.
    ''' </summary>
    Public Async Function ShareFolders(FolderIDs As List(Of String), ShareWithEmails As List(Of String), Permission As ZhOutilities.SPermission, Optional notify As Boolean = False, Optional Message As String = Nothing) As Task(Of JSON_ShareFolders) Implements ISharing.ShareFolders

        Dim ShareArr As String = Nothing
        ' Each ID is appended as an object with a trailing comma, and the last comma is cut off by
        ' Remove when the body is assembled. For IDs a and b this gives
        ' {"folder_id":"a"},{"folder_id":"b"} inside the brackets. The trim expects the list to be
        ' non-empty, because ShareArr stays Nothing when nothing is appended.
        For Each FolderID As String In FolderIDs
            ShareArr += "{""folder_id"":" & JsonConvert.ToString(FolderID) & "},"
        Next

        Dim ToArr As String = Nothing
        For Each Email As String In ShareWithEmails
            ToArr += "{""email"":" & JsonConvert.ToString(Email) & "},"
        Next

        '=================================================================================
        Dim JSON_Body As String = "{""share"":[" & ShareArr.Remove(ShareArr.Length - 1) & "],""permissions"":{" & Permission.ToString & "},""notify"":" & notify.ToString.ToLower & ""
        ' The body is left without its closing brace so that optional members can still be added.
        ' Permission.ToString is placed verbatim between the permissions braces, and notify is
        ' lowercased to the JSON literals true or false. A message is added only when one is
        ' given, and JsonConvert.ToString quotes and escapes it.
        If Message IsNot Nothing Then JSON_Body += ",""message"":" & JsonConvert.ToString(Message)
        ' Closes the object with the to array, which is trimmed the same way as the share array,
        ' so ShareWithEmails also needs at least one address.
        JSON_Body += ",""to"":[" & ToArr.Remove(ToArr.Length - 1) & "]}"
        '=================================================================================

        Dim URL_API As String = ZohoDocsSDK.ApiEndPoints.ResourceType.Folders & "/org/" & AuthCls.org_id & ApiEndPoints.ShareFolders
        ' Only the first ID fills {folder_id}, and First throws on an empty list.
        URL_API = URL_API.Replace("{folder_id}", FolderIDs.First)

        Dim LogSession As String = AuthCls.LogWrite("#JSON_BODY - " & JSON_Body, "JSON")
        ' The body is sent as UTF-8 with the application/json media type.
        Dim json As HttpContent = New StringContent(JSON_Body, System.Text.Encoding.UTF8, "application/json")
        '=================================================================================

        Dim response = Await AuthCls.ZohoApiClient.PostAsync(URL_API, json)

        Dim ZhO_Reply As JSON_ShareFolders
        ' On failure this method reports only the HTTP reason phrase. The public-link and details
        ' methods below instead read the error body as JSON_Detail_Errors and use its
        ' error_description.
        If response.IsSuccessStatusCode Then
            '==================================================================
            Dim ResRes As String = Await response.Content.ReadAsStringAsync()
            ' The reply text is parsed twice: once into the typed result, then again into a JToken
            ' kept on its JSON property. The JToken lets callers reach fields that the typed class
            ' does not map.
            ZhO_Reply = JsonConvert.DeserializeObject(Of JSON_ShareFolders)(ResRes)
            ZhO_Reply.JSON = JToken.Parse(ResRes)
            '==================================================================
            Return ZhO_Reply
        Else
            Dim e As New WebException(response.ReasonPhrase)
            Throw e
        End If
    End Function

    ''' <summary>
    ''' Removes the listed recipients from one folder's sharing. The body is only the to array, for
    ''' example {"to":[{"email":…},{"email":…}]} for two addresses, and the trailing-comma trim
    ''' needs at least one address.
    ''' </summary>
    Public Async Function UnShareFolder(FolderID As String, ShareWithEmails As List(Of String)) As Task(Of JSON_UnShareFolder) Implements ISharing.UnShareFolder
        Dim ToArr As String = Nothing
        For Each Email As String In ShareWithEmails
            ToArr += "{""email"":" & JsonConvert.ToString(Email) & "},"
        Next

        '====================================================================================================
        Dim JSON_Body As String = "{""to"":[" & ToArr.Remove(ToArr.Length - 1) & "]}"
        ' Uses the same URL pattern as sharing, with the UnshareFolders template and FolderID
        ' substituted.
        Dim URL_API As String = ApiEndPoints.ResourceType.Folders & "/org/" & AuthCls.org_id & ApiEndPoints.UnshareFolders
        URL_API = URL_API.Replace("{folder_id}", FolderID)

        Dim LogSession As String = AuthCls.LogWrite("#JSON_BODY - " & JSON_Body, "JSON")
        Dim json As HttpContent = New StringContent(JSON_Body, System.Text.Encoding.UTF8, "application/json")
        '====================================================================================================

        Dim response = Await AuthCls.ZohoApiClient.PostAsync(URL_API, json)

        Dim ZhO_Reply As JSON_UnShareFolder
        If response.IsSuccessStatusCode Then
            '==================================================================
            Dim ResRes As String = Await response.Content.ReadAsStringAsync()
            ZhO_Reply = JsonConvert.DeserializeObject(Of JSON_UnShareFolder)(ResRes)
            ZhO_Reply.JSON = JToken.Parse(ResRes)
            '==================================================================
            Return ZhO_Reply
        Else
            Dim e As New WebException(response.ReasonPhrase)
            Throw e
        End If
    End Function

    ''' <summary>
    ''' Creates a public link for one folder. The body always has access, and it has password and
    ''' expire_period only when those arguments are given. With only a password it becomes
    ''' {"access":"&lt;Permission text&gt;","password":"…"}.
    ''' </summary>
    Public Async Function PublicFolder(FolderID As String, Permission As ZhOutilities.PPermission, Optional Password As String = Nothing, Optional ExpireDate As String = Nothing) As Task(Of JSON_PublicFileFolder) Implements ISharing.PublicFolder
        '====================================================================================================
        Dim URL_API As String = ApiEndPoints.ResourceType.Folders & "/org/" & AuthCls.org_id & ApiEndPoints.PublicFolder

        ' Permission.ToString is wrapped in quotes as a JSON string, and the object stays open
        ' until the optional members are added.
        Dim JSON_Body As String = "{""access"":""" & Permission.ToString & """"
        If Password IsNot Nothing Then JSON_Body += ",""password"":" & JsonConvert.ToString(Password)
        If ExpireDate IsNot Nothing Then JSON_Body += ",""expire_period"":" & JsonConvert.ToString(ExpireDate)
        JSON_Body += "}"

        URL_API = URL_API.Replace("{folder_id}", FolderID)
        Dim content = New StringContent(JSON_Body, System.Text.Encoding.UTF8, "application/json")

        '====================================================================================================
        Dim response = Await AuthCls.ZohoApiClient.PostAsync(URL_API, content)

        Dim ZhO_Reply As JSON_PublicFileFolder
        If response.IsSuccessStatusCode Then
            '==================================================================
            Dim ResRes As String = Await response.Content.ReadAsStringAsync()
            ZhO_Reply = JsonConvert.DeserializeObject(Of JSON_PublicFileFolder)(ResRes)
            ZhO_Reply.JSON = JToken.Parse(ResRes)
            '==================================================================
            Return ZhO_Reply
        Else
            ' Error replies are read as JSON_Detail_Errors, and their error_description becomes
            ' the WebException message.
            Dim [ErroR] As JSON_Detail_Errors = JsonConvert.DeserializeObject(Of JSON_Detail_Errors)(Await response.Content.ReadAsStringAsync())
            Dim e As New WebException([ErroR].error_description)
            Throw e
        End If
    End Function

    ''' <summary>
    ''' Removes a folder's public link with a POST whose body is empty but still typed
    ''' application/json.
    ''' </summary>
    Public Async Function UnPublicFolder(FolderID As String) As Task(Of JSON_PublicFileFolder) Implements ISharing.UnPublicFolder
        '====================================================================================================
        Dim URL_API As String = ApiEndPoints.ResourceType.Folders & "/org/" & AuthCls.org_id & ApiEndPoints.UnPublicFolder

        Dim content = New StringContent("", System.Text.Encoding.UTF8, "application/json")

        URL_API = URL_API.Replace("{folder_id}", FolderID)

        '====================================================================================================
        Dim response = Await AuthCls.ZohoApiClient.PostAsync(URL_API, content)

        Dim ZhO_Reply As JSON_PublicFileFolder
        If response.IsSuccessStatusCode Then
            '==================================================================
            Dim ResRes As String = Await response.Content.ReadAsStringAsync()
            ZhO_Reply = JsonConvert.DeserializeObject(Of JSON_PublicFileFolder)(ResRes)
            ZhO_Reply.JSON = JToken.Parse(ResRes)
            '==================================================================
            Return ZhO_Reply
        Else
            Dim [ErroR] As JSON_Detail_Errors = JsonConvert.DeserializeObject(Of JSON_Detail_Errors)(Await response.Content.ReadAsStringAsync())
            Dim e As New WebException([ErroR].error_description)
            Throw e
        End If
    End Function

    ''' <summary>
    ''' Reads the sharing details of one folder with a GET. The URL uses a /share/org/ segment,
    ''' unlike the /org/ path of the other folder calls.
    ''' </summary>
    Public Async Function SharedFolderDetails(FolderID As String) As Task(Of JSON_SharedDetails) Implements ISharing.SharedFolderDetails
        '===============================================================================================================
        Dim URL_API As String = ApiEndPoints.ResourceType.Folders & "/share/" & "org/" & AuthCls.org_id & ApiEndPoints.SharedFolderDetails
        URL_API = URL_API.Replace("{folder_id}", FolderID)

        Dim content As HttpContent = New StringContent("", System.Text.Encoding.UTF8, "application/json")

        Dim response = Await AuthCls.ZohoApiClient.GetAsync(URL_API)
        '===============================================================================================================

        Dim ZhO_Reply As JSON_SharedDetails
        If response.IsSuccessStatusCode Then
            '==================================================================
            Dim ResRes As String = Await response.Content.ReadAsStringAsync()
            ZhO_Reply = JsonConvert.DeserializeObject(Of JSON_SharedDetails)(ResRes)
            ZhO_Reply.JSON = JToken.Parse(ResRes)
            '==================================================================
            Return ZhO_Reply
        Else
            Dim [ErroR] As JSON_Detail_Errors = JsonConvert.DeserializeObject(Of JSON_Detail_Errors)(Await response.Content.ReadAsStringAsync())
            Dim e As New WebException([ErroR].error_description)
            Throw e
        End If
    End Function

    ''' <summary>
    ''' Mirrors ShareFolders for files. Each file becomes a share entry keyed file_id, and only the
    ''' first file ID fills the {file_id} placeholder.
    ''' </summary>
    Public Async Function ShareFiles(FileIDs As List(Of String), ShareWithEmails As List(Of String), Permission As ZhOutilities.SPermission, Optional notify As Boolean = False, Optional Message As String = Nothing) As Task(Of JSON_ShareFiles) Implements ISharing.ShareFiles

        Dim ShareArr As String = Nothing
        For Each FileID As String In FileIDs
            ShareArr += "{""file_id"":" & JsonConvert.ToString(FileID) & "},"
        Next

        Dim ToArr As String = Nothing
        For Each Email As String In ShareWithEmails
            ToArr += "{""email"":" & JsonConvert.ToString(Email) & "},"
        Next

        '=================================================================================
        Dim JSON_Body As String = "{""share"":[" & ShareArr.Remove(ShareArr.Length - 1) & "],""permissions"":{" & Permission.ToString & "},""notify"":" & notify.ToString.ToLower & ""
        ' As with folders, the message member is appended only when given, before the to array
        ' closes the object.
        If Message IsNot Nothing Then JSON_Body += ",""message"":" & JsonConvert.ToString(Message)
        JSON_Body += ",""to"":[" & ToArr.Remove(ToArr.Length - 1) & "]}"
        '=================================================================================

        Dim URL_API As String = ApiEndPoints.ResourceType.Files & "/org/" & AuthCls.org_id & ApiEndPoints.ShareFiles
        URL_API = URL_API.Replace("{file_id}", FileIDs.First)

        Dim LogSession As String = AuthCls.LogWrite("#JSON_BODY - " & JSON_Body, "JSON")
        Dim json As HttpContent = New StringContent(JSON_Body, System.Text.Encoding.UTF8, "application/json")
        '=================================================================================

        Dim response = Await AuthCls.ZohoApiClient.PostAsync(URL_API, json)

        Dim ZhO_Reply As JSON_ShareFiles
        If response.IsSuccessStatusCode Then
            '==================================================================
            Dim ResRes As String = Await response.Content.ReadAsStringAsync()
            ZhO_Reply = JsonConvert.DeserializeObject(Of JSON_ShareFiles)(ResRes)
            ZhO_Reply.JSON = JToken.Parse(ResRes)
            '==================================================================
            Return ZhO_Reply
        Else
            Dim e As New WebException(response.ReasonPhrase)
            Throw e
        End If
    End Function

    ''' <summary>
    ''' Mirrors UnShareFolder for a single file, using the UnshareFiles template and {file_id}.
    ''' </summary>
    Public Async Function UnShareFile(FileID As String, ShareWithEmails As List(Of String)) As Task(Of JSON_UnShareFile) Implements ISharing.UnShareFile
        Dim ToArr As String = Nothing
        For Each Email As String In ShareWithEmails
            ToArr += "{""email"":" & JsonConvert.ToString(Email) & "},"
        Next

        '====================================================================================================
        Dim JSON_Body As String = "{""to"":[" & ToArr.Remove(ToArr.Length - 1) & "]}"
        Dim URL_API As String = ApiEndPoints.ResourceType.Files & "/org/" & AuthCls.org_id & ApiEndPoints.UnshareFiles
        URL_API = URL_API.Replace("{file_id}", FileID)

        Dim LogSession As String = AuthCls.LogWrite("#JSON_BODY - " & JSON_Body, "JSON")
        Dim json As HttpContent = New StringContent(JSON_Body, System.Text.Encoding.UTF8, "application/json")
        '====================================================================================================

        Dim response = Await AuthCls.ZohoApiClient.PostAsync(URL_API, json)

        Dim ZhO_Reply As JSON_UnShareFile
        If response.IsSuccessStatusCode Then
            '==================================================================
            Dim ResRes As String = Await response.Content.ReadAsStringAsync()
            ZhO_Reply = JsonConvert.DeserializeObject(Of JSON_UnShareFile)(ResRes)
            ZhO_Reply.JSON = JToken.Parse(ResRes)
            '==================================================================
            Return ZhO_Reply
        Else
            Dim e As New WebException(response.ReasonPhrase)
            Throw e
        End If
    End Function

    ''' <summary>
    ''' Mirrors PublicFolder for a file, with the same body rules and the same error_description
    ''' handling.
    ''' </summary>
    Public Async Function PublicFile(FileID As String, Permission As ZhOutilities.PPermission, Optional Password As String = Nothing, Optional ExpireDate As String = Nothing) As Task(Of JSON_PublicFileFolder) Implements ISharing.PublicFile
        '====================================================================================================
        Dim URL_API As String = ApiEndPoints.ResourceType.Files & "/org/" & AuthCls.org_id & ApiEndPoints.PublicFile

        Dim JSON_Body As String = "{""access"":""" & Permission.ToString & """"
        If Password IsNot Nothing Then JSON_Body += ",""password"":" & JsonConvert.ToString(Password)
        If ExpireDate IsNot Nothing Then JSON_Body += ",""expire_period"":" & JsonConvert.ToString(ExpireDate)
        JSON_Body += "}"

        URL_API = URL_API.Replace("{file_id}", FileID)
        Dim content = New StringContent(JSON_Body, System.Text.Encoding.UTF8, "application/json")

        '====================================================================================================
        Dim response = Await AuthCls.ZohoApiClient.PostAsync(URL_API, content)

        Dim ZhO_Reply As JSON_PublicFileFolder
        If response.IsSuccessStatusCode Then
            '==================================================================
            Dim ResRes As String = Await response.Content.ReadAsStringAsync()
            ZhO_Reply = JsonConvert.DeserializeObject(Of JSON_PublicFileFolder)(ResRes)
            ZhO_Reply.JSON = JToken.Parse(ResRes)
            '==================================================================
            Return ZhO_Reply
        Else
            Dim [ErroR] As JSON_Detail_Errors = JsonConvert.DeserializeObject(Of JSON_Detail_Errors)(Await response.Content.ReadAsStringAsync())
            Dim e As New WebException([ErroR].error_description)
            Throw e
        End If
    End Function

    ''' <summary>
    ''' Mirrors UnPublicFolder for a file.
    ''' </summary>
    Public Async Function UnPublicFile(FileID As String) As Task(Of JSON_PublicFileFolder) Implements ISharing.UnPublicFile
        '====================================================================================================
        Dim URL_API As String = ApiEndPoints.ResourceType.Files & "/org/" & AuthCls.org_id & ApiEndPoints.UnPublicFile

        Dim content = New StringContent("", System.Text.Encoding.UTF8, "application/json")

        URL_API = URL_API.Replace("{file_id}", FileID)

        '====================================================================================================
        Dim response = Await AuthCls.ZohoApiClient.PostAsync(URL_API, content)

        Dim ZhO_Reply As JSON_PublicFileFolder
        If response.IsSuccessStatusCode Then
            '==================================================================
            Dim ResRes As String = Await response.Content.ReadAsStringAsync()
            ZhO_Reply = JsonConvert.DeserializeObject(Of JSON_PublicFileFolder)(ResRes)
            ZhO_Reply.JSON = JToken.Parse(ResRes)
            '==================================================================
            Return ZhO_Reply
        Else
            Dim [ErroR] As JSON_Detail_Errors = JsonConvert.DeserializeObject(Of JSON_Detail_Errors)(Await response.Content.ReadAsStringAsync())
            Dim e As New WebException([ErroR].error_description)
            Throw e
        End If
    End Function

    ''' <summary>
    ''' Mirrors SharedFolderDetails for a file, also under the /share/org/ path.
    ''' </summary>
    Public Async Function SharedFileDetails(FileID As String) As Task(Of JSON_SharedDetails) Implements ISharing.SharedFileDetails
        '===============================================================================================================
        Dim URL_API As String = ApiEndPoints.ResourceType.Files & "/share/" & "org/" & AuthCls.org_id & ApiEndPoints.SharedFileDetails
        URL_API = URL_API.Replace("{file_id}", FileID)

        Dim content As HttpContent = New StringContent("", System.Text.Encoding.UTF8, "application/json")
        Dim response = Await AuthCls.ZohoApiClient.GetAsync(URL_API)
        '===============================================================================================================

        Dim ZhO_Reply As JSON_SharedDetails
        If response.IsSuccessStatusCode Then
            '==================================================================
            Dim ResRes As String = Await response.Content.ReadAsStringAsync()
            ZhO_Reply = JsonConvert.DeserializeObject(Of JSON_SharedDetails)(ResRes)
            ZhO_Reply.JSON = JToken.Parse(ResRes)
            '==================================================================
            Return ZhO_Reply
        Else
            Dim [ErroR] As JSON_Detail_Errors = JsonConvert.DeserializeObject(Of JSON_Detail_Errors)(Await response.Content.ReadAsStringAsync())
            Dim e As New WebException([ErroR].error_description)
            Throw e
        End If
    End Function

    ''' <summary>
    ''' Fetches a public link page and turns the JSON embedded in it into a JSON_ListPublicLink. It
    ''' does not use ZohoApiClient: the request runs through TcpClientHttpRequest inside a
    ''' Task.Factory.StartNew task. Awaiting that task gives the caller either the parsed result or
    ''' the exception thrown inside it.
    ''' </summary>
    Public Async Function ListPublicLink(PublicLink As String) As Task(Of JSON_ListPublicLink) Implements ISharing.ListPublicLink
        '=========================================================================================
        Dim URL_API As String = PublicLink

        Dim ZhO_Reply As JSON_ListPublicLink

        Dim Zoho_INI As Task(Of JSON_ListPublicLink) = Task(Of JSON_ListPublicLink).Factory.StartNew(
           Function()

               Dim api As New TcpClientHttpRequest
               api.Action = URL_API : api.Method = "GET"
               api.UserAgent = "PrireLor SDK for Zoho Docs API"

               api.Send()
               '=================================================================================================
               Dim Results As String = System.Text.Encoding.UTF8.GetString(api.Response.GetStream)
               ' The JSON is taken from the first HTML comment in the page, so a page containing
               ' <!--{"k":1}--> yields {"k":1}. If no comment is found, the extracted text is
               ' empty.
               Dim JSON_Reply As String = mRegex(Results, "<!--", "-->")

               Dim ZhO_Reply2 As JSON_ListPublicLink = JsonConvert.DeserializeObject(Of JSON_ListPublicLink)(JSON_Reply)
               ZhO_Reply2.JSON = JToken.Parse(JSON_Reply) '---------------------------------------------------------
               '=================================================================================================
               Return ZhO_Reply2
           End Function)
        Return Await Zoho_INI
    End Function

    ''' <exclude/>
    Private Shared Function mRegex(InputText As String, Startg As String, Endg As String) As String
        ' Returns the text between the first Startg and the nearest Endg after it, because the
        ' lazy (.*?) stops at the first end marker. Without RegexOptions.Singleline the dot does
        ' not cross line breaks, so the enclosed text must sit on one line. Both markers are used
        ' as pattern text, and <!-- and --> contain no regex metacharacters.
        Return Regex.Match(InputText, String.Format("{0}(.*?){1}", Startg, Endg)).Groups(1).Value
    End Function

    ''' <summary>
    ''' Downloads a file behind a public link. ListPublicLink first resolves the link to its
    ''' metadata, and that metadata's FileInfo.Download_Url is then fetched with
    ''' TcpClientHttpRequest and copied to FileSaveDir\FileName. Progress reaches ReportCls once, at
    ''' the end, as a 100% status carrying the saved path.
    ''' </summary>
    Public Async Function DownloadPublicFile(FilePublicUrl As String, FileSaveDir As String, FileName As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional TimeOut As Integer = 60, Optional token As CancellationToken = Nothing) As Task Implements ISharing.DownloadPublicFile
        Dim ProgressHandler As New ProgressMessageHandler
        AddHandler ProgressHandler.HttpReceiveProgress, Function(sender, e)
                                                            ReportCls.Report(New ReportStatus With {.ProgressPercentage = e.ProgressPercentage, .BytesTransferred = e.BytesTransferred, .TotalBytes = If(e.TotalBytes.HasValue, e.TotalBytes, 0)})
                                                        End Function

        Dim request As New TcpClientHttpRequest

        ' The download URL comes only from the JSON embedded in the public link page, so that page
        ' must parse before any transfer starts.
        Dim ListDetails As JSON_ListPublicLink = Await SharingCls.ListPublicLink(FilePublicUrl)

        request.Action = ListDetails.FileInfo.Download_Url
        request.UserAgent = "PrireLor SDK for Zoho Docs API"

        ' Retry send Max_Error_Count Times
        Dim Max_Error_Count As Integer = 0
' Each failed Send raises the counter and jumps back while the counter is within
' AuthCls.GlobalDL_Max_Error_Count. With a limit of 3, Send is tried at most 4 times. Once the
' limit is passed, the Catch ends and execution continues to the file write.
Repeat:
        Try
            request.Send()
        Catch
            Max_Error_Count += 1
            If Max_Error_Count <= AuthCls.GlobalDL_Max_Error_Count Then
                ' Each retry is logged with its attempt number.
                LogWrite("#DownloadFileEx-ReSend:" & Max_Error_Count)
                GoTo Repeat
            End If
        End Try

        Dim SAVED_FILEPATH As String = FileSaveDir

        ' The target path is FileSaveDir & "\" & FileName, and FileMode.Create overwrites any
        ' existing file of that name.
        Dim ws As New FileStream(SAVED_FILEPATH & "\" & FileName, FileMode.Create)
        ' The whole response body is copied into the file before the stream is closed.
        request.Response.GetStream.CopyTo(ws)
        ws.Close()

        ' Report 100%
        Dim Rp_Status As ReportStatus = New ReportStatus
        ' The final report signals completion with 100 percent and zero byte counts, and its only
        ' payload is the saved file path.
        Rp_Status.ProgressPercentage = 100
        Rp_Status.BytesTransferred = 0
        Rp_Status.TotalBytes = 0
        Rp_Status.FilePath = SAVED_FILEPATH & "\" & FileName

        ' The report is sent only when a progress receiver was supplied.
        If ReportCls IsNot Nothing Then ReportCls.Report(Rp_Status)
    End Function

    ''' <exclude/>
    Private Shared Function FormatSizeFile(bytes As Double) As String
        Dim fileInfoProvider As String = Nothing

        ' Thresholds are checked from largest down, so each value takes the highest unit it
        ' reaches: 1073741824 is 1024^3 and 1048576 is 1024^2.
        If bytes >= 1073741824 Then
            fileInfoProvider = Format(bytes / 1024 / 1024 / 1024, "0.00") & " GB"
        ElseIf bytes >= 1048576 Then
            fileInfoProvider = Format(bytes / 1024 / 1024, "0.00") & " MB"
        ElseIf bytes >= 1024 Then
            fileInfoProvider = Format(bytes / 1024, "0.00") & " KB"
        ElseIf bytes < 1024 Then
            fileInfoProvider = Fix(bytes) & " Bytes"
        End If
        Return fileInfoProvider
    End Function

End Class
End Namespace
