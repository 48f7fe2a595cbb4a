Imports System.Net
Imports System.Net.Http

' The names, addresses and the one access token that the calls of this part read. ZClient sets the
' token; every holder below reads that same value.
Namespace PrireLor.ZohoDocsSDK

    ''' <summary>
    ''' The addresses and form names of the calls in ZohoDocsSDK.vb (API_URL is the scheme: each
    ''' address below names its host).
    ''' </summary>
    Public Class OAuth
        Public Const API_URL As String = "https://"
        Public Const API_URL_AccountServer As String = "accounts.zoho.com"
        Public Const API_URL_AuthToken As String = "apiauthtoken/nb/create"
        Public Const API_URL_Rename As String = "apidocs.zoho.com/files/v1/rename"
        Public Const API_URL_Move As String = "apidocs.zoho.com/files/v1/move"
        Public Const API_URL_trash As String = "apidocs.zoho.com/files/v1/trash"
        Public Const API_URL_Copy As String = "apidocs.zoho.com/files/v1/copy"
        Public Const API_URL_Delete As String = "apidocs.zoho.com/files/v1/delete"
        Public Const API_URL_Upload As String = "apidocs.zoho.com/files/v1/upload"
        Public Const API_API_URL_Download As String = "apidocs.zoho.com/files/v1/content"
        Public Const API_URL_FileRevisionDetails As String = "apidocs.zoho.com/files/v1/revisions"
        Public Const API_URL_CreateFolder As String = "apidocs.zoho.com/files/v1/folders"
        Public Const API_URL_Trash_Folder As String = "apidocs.zoho.com/files/v1/folders/trash"
        Public Const API_AccessToken As String = "authtoken="
        Public Const API_FileVersion As String = "version="
        Public Const API_response As String = "response"
        Public Const API_FileName As String = "filename"
        Public Const API_FolderName As String = "foldername"
        Public Const API_name As String = "foldername"
        Public Const API_parent_id As String = "parentid"
        Public Const API_DestinationFolderID As String = "folderid"
        Public Const API_DestinationWourkSpaceID As String = "wsid"
        Public Const API_RevisionType As String = "type"
        Public Const API_Email As String = "EMAIL_ID"
        Public Const API_Password As String = "PASSWORD"
        Public Const API_ECHO_servicename As String = "SCOPE"
        Public Const API_servicename As String = "ZohoPC/docsapi"
    End Class

    ''' <summary>
    ''' The access token, form bodies and reply reading of the calls in ZohoDocsSDK.vb.
    ''' </summary>
    Public Module Z
        ''' <summary>
        ''' The one access token of this process, set by ZClient.
        ''' </summary>
        Public Property AccessToken As String

        Public Enum ResponseStyle
            Json
            Xml
        End Enum

        ''' <summary>
        ''' A form body from name, value, name, value...; a value left Nothing drops its pair, a list
        ''' of values is sent comma-joined, an enum by its name.
        ''' </summary>
        Public Function UrlPostParams(ParamArray NamesValues As Object()) As FormUrlEncodedContent
            Dim pairs As New List(Of KeyValuePair(Of String, String))
            For i = 0 To NamesValues.Length - 2 Step 2
                Dim value = NamesValues(i + 1)
                If value Is Nothing Then Continue For
                Dim text As String
                If TypeOf value Is IEnumerable(Of String) Then
                    text = String.Join(",", DirectCast(value, IEnumerable(Of String)))
                Else
                    text = value.ToString()
                End If
                pairs.Add(New KeyValuePair(Of String, String)(CStr(NamesValues(i)), text))
            Next
            Return New FormUrlEncodedContent(pairs)
        End Function

        Public Function UrlStringContent(value As String) As StringContent
            Return New StringContent(value)
        End Function

        ''' <summary>
        ''' The reply read as the given JSON class, with the parsed reply in its JSON property.
        ''' </summary>
        Public Function JSONConverter(text As String, type As Type) As Object
            Dim result = Newtonsoft.Json.JsonConvert.DeserializeObject(text, type)
            Dim prop = type.GetProperty("JSON")
            If result IsNot Nothing AndAlso prop IsNot Nothing Then prop.SetValue(result, Newtonsoft.Json.Linq.JToken.Parse(text))
            Return result
        End Function

        ' The parts of the authtoken call GetCode makes and of its text reply.
        Public Const Z01 As String = "SCOPE"
        Public Const Z04 As String = "ZohoPC/docsapi"
        Public Const Z02 As String = "client_id"
        Public Const Z03 As String = "redirect_uri"
        Public Const Z20 As String = "response_type"
        Public Const Z22 As String = "code"
        Public Const Z21 As String = "https://accounts.zoho.com/apiauthtoken/nb/create"
        Public Const Z14 As String = vbLf
        Public Const Z23 As String = "RESULT=TRUE"
        Public Const Z24 As String = "AUTHTOKEN="
        Public Const Z25 As String = "RESULT=FALSE"
    End Module

    ''' <summary>
    ''' An HttpClient with the proxy (when SetProxi) and the timeout in seconds.
    ''' </summary>
    Public Module HttpClientFactory
        Public Function HttpClientConfig(_proxi As ProxyConfig, TimeOut As Integer, KeepAlive As Boolean) As HttpClient
            Dim handler As New HttpClientHandler()
            If _proxi IsNot Nothing AndAlso _proxi.SetProxi Then
                handler.Proxy = New WebProxy(_proxi.ProxiIP, CInt(_proxi.ProxiPort))
                handler.UseProxy = True
            End If
            Dim client As New HttpClient(handler) With {.Timeout = TimeSpan.FromSeconds(TimeOut)}
            client.DefaultRequestHeaders.ConnectionClose = Not KeepAlive
            Return client
        End Function
    End Module

    ''' <summary>
    ''' The names and addresses of the calls in File.vb.
    ''' </summary>
    Public Class ApiConstants
        Public Const ScopeKey As String = "scope"
        Public Const ScopeValue As String = "docsapi"
        Public Const TokenKey As String = "authtoken"
        Public Const FileIdKey As String = "docid"
        Public Const NewNameKey As String = "docname"
        Public Const DestinationKey As String = "folderid"
        Public Const RevisionKey As String = "type"
        Public Const RenameUrl As String = "https://apidocs.zoho.com/files/v1/rename?"
        Public Const MoveUrl As String = "https://apidocs.zoho.com/files/v1/move?"
        Public Const TrashUrl As String = "https://apidocs.zoho.com/files/v1/trash?"
        Public Const CopyUrl As String = "https://apidocs.zoho.com/files/v1/copy?"
        Public Const DeleteUrl As String = "https://apidocs.zoho.com/files/v1/delete?"
        Public Const MentionUrl As String = "https://apidocs.zoho.com/files/v1/mention?"
        Public Const RevisionDetailsUrl As String = "https://apidocs.zoho.com/files/v1/revisions?"
        Public Shared ReadOnly Property AuthToken As String
            Get
                Return Z.AccessToken
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The names and addresses of the calls in Listing.vb.
    ''' </summary>
    Public Class IDD
        Public Const method As String = "method"
        Public Const [Get] As String = "get"
        Public Const authtoken As String = "authtoken"
        Public Const category As String = "category"
        Public Const mime_type As String = "mime_type"
        Public Const current_version_id As String = "current_version_id"
        Public Const query As String = "query"
        Public Const folder_id As String = "&folderid={0}"
        Public Const JsonOpen As String = "{"
        Public Const Quote As String = """"
        Public Const JsonClose As String = "}"
    End Class

    Public Class EndPoint
        Public Const List As String = "https://apidocs.zoho.com/files/v1/files?"
        Public Const Folders As String = "https://apidocs.zoho.com/files/v1/folders?"
        Public Const Files As String = "https://apidocs.zoho.com/files/v1/files?"
    End Class

    Public Class ApiToken
        Public Shared ReadOnly Property Value As String
            Get
                Return Z.AccessToken
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The names and address of the calls in Sharing.2.vb.
    ''' </summary>
    Public Class Literal
        Public Const URLbase As String = "https://apidocs.zoho.com/files/v1"
        Public Const scope As String = "scope"
        Public Const DocsAPI As String = "docsapi"
        Public Const authtoken As String = "authtoken"
        Public Const comma As String = ","
        Public Const folder_ids As String = "folder_ids"
        Public Const file_ids As String = "file_ids"
        Public Const folder_id As String = "folder_id"
        Public Const file_id As String = "file_id"
        Public Const parent_id As String = "parent_id"
        Public Const users_list As String = "users_list"
        Public Const role_info As String = "role_info"
        Public Const access_success_url As String = "access_success_url"
        Public Const access_failure_url As String = "access_failure_url"
        Public Const external_link_password As String = "external_link_password"
        Public Const action As String = "action"
        Public Const get_publiclink As String = "get_publiclink"
        Public Const enable_publiclink As String = "enable_publiclink"
        Public Const disable_publiclink As String = "disable_publiclink"
    End Class

    Public Class Zoho
        Public Class Tokens
            Public Shared ReadOnly Property AccessToken As New AccessTokenValue
        End Class
    End Class

    Public Class AccessTokenValue
        Public ReadOnly Property Token As String
            Get
                Return Z.AccessToken
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The token and scope of the calls in Tags.2.vb.
    ''' </summary>
    Public Class ZHO
        Public Const Scope As String = "docsapi"
        Public Shared ReadOnly Property Access_Token As String
            Get
                Return Z.AccessToken
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The organisation, client and log of the calls in Sharing.vb and Tags.vb.
    ''' </summary>
    Public Class AuthCls
        Public Shared Property org_id As String
        Public Shared Property GlobalDL_Max_Error_Count As Integer = 3
        Private Shared _client As HttpClient

        ''' <summary>
        ''' One client for these calls, sending the access token in its Authorization header.
        ''' </summary>
        Public Shared ReadOnly Property ZohoApiClient As HttpClient
            Get
                If _client Is Nothing Then _client = New HttpClient()
                _client.DefaultRequestHeaders.Authorization = New Headers.AuthenticationHeaderValue("Zoho-oauthtoken", Z.AccessToken)
                Return _client
            End Get
        End Property

        Public Shared Function LogWrite(text As String, Optional kind As String = Nothing) As String
            Return PrireLorTek.Logging.LogWrite(text, kind)
        End Function
    End Class

    Public Class ApiEndPoints
        Public Class ResourceType
            Public Const Files As String = "https://workdrive.zoho.com/api/v1/files"
            Public Const Folders As String = "https://workdrive.zoho.com/api/v1/folders"
            Public Const Tags As String = "https://workdrive.zoho.com/api/v1/tags"
        End Class
        Public Const ShareFolders As String = "/{folder_id}/permissions"
        Public Const UnshareFolders As String = "/{folder_id}/permissions"
        Public Const ShareFiles As String = "/{file_id}/permissions"
        Public Const UnshareFiles As String = "/{file_id}/permissions"
        Public Const PublicFolder As String = "/{folder_id}/links"
        Public Const UnPublicFolder As String = "/{folder_id}/links"
        Public Const PublicFile As String = "/{file_id}/links"
        Public Const UnPublicFile As String = "/{file_id}/links"
        Public Const SharedFolderDetails As String = "/{folder_id}/permissions"
        Public Const SharedFileDetails As String = "/{file_id}/permissions"
        Public Const ListTags As String = ""
    End Class

    Namespace PrireLorTek
        Public Module Logging
            ''' <summary>
            ''' Writes the line to the trace log and answers its time stamp.
            ''' </summary>
            Public Function LogWrite(text As String, Optional kind As String = Nothing) As String
                Dim stamp = DateTime.Now.ToString("yyyyMMddHHmmssfff")
                Trace.WriteLine(stamp & " " & If(kind, "") & " " & text)
                Return stamp
            End Function
        End Module
    End Namespace

    Namespace A
        ''' <summary>
        ''' The hidden string table the JSON classes read their compared values through; it is not
        ''' part of this code and decodes nothing.
        ''' </summary>
        Public Class NT
            Public Shared Function J(index As Integer) As String
                Throw New NotSupportedException("The hidden string table NT is not part of this code.")
            End Function
        End Class
    End Namespace
End Namespace
