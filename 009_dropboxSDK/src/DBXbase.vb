Imports System.Net.Http
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

''' <summary>
''' What every entry point of DClient shares: the one access token and destination mode of its
''' instance (the code reads the token as AccessToken, Dropbox.AccessToken and
''' dropboxAccessToken.AccessToken), the service's addresses and the path rule.
''' </summary>
Public MustInherit Class DBXbase

    Protected Const dropboxURL As String = "https://api.dropboxapi.com"
    Protected Const dropboxContentURL As String = "https://content.dropboxapi.com"
    Protected Const HTTPS_API_dropbox_new_version As String = dropboxURL & "/2/files/"

    Protected Sub New()
    End Sub

    Protected Sub New(Token As String, Type As Integer)
        AccessToken = Token
        PathMode = CType(Type, PathType)
    End Sub

    ''' <summary>
    ''' The Access Token of this instance.
    ''' </summary>
    Public Property AccessToken As String

    ''' <summary>
    ''' Whether the paths given name a path, a file id or a revision.
    ''' </summary>
    Public Property PathMode As PathType

    Protected ReadOnly Property Dropbox As DBXbase
        Get
            Return Me
        End Get
    End Property

    Protected ReadOnly Property dropboxAccessToken As DBXbase
        Get
            Return Me
        End Get
    End Property

    ''' <summary>
    ''' A path as the service takes it: the root ("", "/") is the empty string, "a/b" becomes "/a/b";
    ''' ids ("id:..."), revisions ("rev:...") and namespaces ("ns:...") stay as they are.
    ''' </summary>
    Public Function CheckPath(Path As String) As String
        If String.IsNullOrEmpty(Path) OrElse Path = "/" Then Return String.Empty
        If Path.StartsWith("id:") OrElse Path.StartsWith("rev:") OrElse Path.StartsWith("ns:") Then Return Path
        Return "/" & Path.Replace("\"c, "/"c).Trim("/"c)
    End Function

    Protected Function NormalizePath(Path As String) As String
        Return CheckPath(Path)
    End Function

    ''' <summary>
    ''' Posts the body as JSON to an RPC endpoint and reads the reply as T; a failing reply throws
    ''' as the other calls of this client do: the error_summary and the error's tag when the reply
    ''' names error_summary, otherwise the text and the status number.
    ''' </summary>
    Protected Async Function PostRpc(Of T)(Url As String, Body As Object) As Task(Of T)
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Add("Authorization", "Bearer " & AccessToken)
            Dim req As New HttpRequestMessage(HttpMethod.Post, Url)
            req.Content = New StringContent(JsonConvert.SerializeObject(Body), Encoding.UTF8, "application/json")
            Using response As HttpResponseMessage = Await client.SendAsync(req, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Dim text As String = Await response.Content.ReadAsStringAsync
                If response.IsSuccessStatusCode Then Return JsonConvert.DeserializeObject(Of T)(text)
                Throw ReadError(text, response.StatusCode)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' The exception of a failing reply, as the code builds it.
    ''' </summary>
    Public Shared Function ReadError(text As String, status As Net.HttpStatusCode) As DropboxException
        If Not text.Contains("error_summary") Then Return ExceptionCls.CreateException(text, CStr(CInt(status)))
        Dim ERR = JsonConvert.DeserializeObject(Of JSON_ERRORS)(text)
        Return ExceptionCls.CreateException(ERR.error_summary, ERR.ErrorReason.Reason.ToString)
    End Function

End Class

Namespace dropNet
    Public Class ApiEndpoint
        Public Const BaseUrl As String = "https://api.dropboxapi.com/2/files/"
    End Class
End Namespace
