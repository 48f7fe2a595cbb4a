Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports System.Net.Http.Handlers
Imports System.Threading
Imports GettSDK.JSON
Imports Newtonsoft.Json

''' <summary>
''' The Gett .NET Client
''' </summary>
Public Class GClient
    Implements IClient
    ''' <summary>
    ''' Prefixed to every request URL: the host of the service's public API.
    ''' </summary>
    Public Property APIbase As String = "https://open.ge.tt"
    Private _accessToken As String
    Private _refreshToken As String
    Private ReadOnly HTTPMethods As New HTTPMethods(Me)
    Public Sub New(ByVal Access_Token As String, Refresh_Token As String)
        AccessToken = Access_Token
        RefreshToken = Refresh_Token
    End Sub
    Public Property AccessToken As String
        Get
            Return _accessToken
        End Get
        Set(value As String)
            _accessToken = value
        End Set
    End Property
    Public Property RefreshToken As String
        Get
            Return _refreshToken
        End Get
        Set(value As String)
            _refreshToken = value
        End Set
    End Property

#Region "API Functions"

    Private Structure KeyState
        Private _key As String
        Public Sub New(key As String)
            Me._key = key
        End Sub
    End Structure
    Private Structure StringState
        <JsonProperty("refreshtoken")>
        Private _text As String
        Public Sub New(text As String)
            Me._text = text
        End Sub
    End Structure
    ''' <summary>
    ''' Renew the API Token that is expired after ~ 24 hours
    ''' </summary>
    Public Async Function RenewToken() As Task(Of JSON_Get1DayToken) Implements IClient.RenewToken
        ' The refresh token goes in the POST body; the access token is not used for this call.
        Dim URL = APIbase & "/oauth/access_token"
        ' StringState is a private wrapper around the refresh token, so the body holds just that
        ' one field.
        Dim Data As New StringState(RefreshToken)
        Dim res = Await HTTPMethods.Post(Of StringState, JSON_Get1DayToken)(Data, URL)
        Return res
    End Function
    ''' <summary>
    ''' Get information about the user
    ''' </summary>
    Public Async Function UserInfo() As Task(Of JSON_UserInfo) Implements IClient.UserInfo
        Dim URL = APIbase & NewSDK.APIpath.userinfo
        Dim res = Await HTTPMethods.Get(Of JSON_UserInfo)(URL)
        Return res
    End Function
    ''' <summary>
    ''' Get the user's Application shorten Name
    ''' </summary>
    Public Async Function GET_GetShareName() As Task(Of JSON_GetShareName)
        Dim URL = APIbase & NewSDK.APIpath.shares
        Dim res = Await HTTPMethods.Get(Of JSON_GetShareName)(URL)

        Return res
    End Function
    ''' <summary>
    ''' Get the Upload Url.
    ''' Then you'll have to upload your files using this direct link.
    ''' </summary>
    ''' <param name="FileName">The Filename that will be uploaded to Gett</param>
    ''' <returns></returns>
    Public Async Function GET_GetUploadUrl(FileName As String) As Task(Of JSON_GetUploadUrl)
        ' This makes two requests: the share name is fetched first and put in place of
        ' [SHORTNAME], then FileName is put in place of [FILENAME] exactly as given.
        Dim URL = APIbase & NewSDK.APIpath.getUrl.Replace("[SHORTNAME]", (Await GET_GetShareName()).name).Replace("[FILENAME]", FileName)
        Dim res = Await HTTPMethods.Get(Of JSON_GetUploadUrl)(URL)

        Return res
    End Function

    ''' <summary>
    ''' These numeric values are part of the public enum; renumbering changes what callers pass.
    ''' </summary>
    Public Enum UploadTypes
        FilePath = 0
        Stream = 1
        BytesArry = 2
    End Enum
    ''' <summary>
    ''' Upload a file to Gett
    ''' </summary>
    ''' <param name="FileToUpload">
    ''' If you use FilePath then enter the File's Full PATH without the FileName.
    ''' If you use Stream then enter the File's Stream.
    ''' If you use bytes then enter them as bytes() for Exmaple.
    ''' </param>
    ''' <param name="UploadType">
    ''' FilePath: Upload a File to Gett using The Full File PATH
    ''' Stream: Upload a File to Gett using Stream
    ''' BytesArry: Upload a File to Gett using Bytes()
    ''' </param>
    ''' <returns></returns>
    Public Async Function Upload(FileToUpload As Object, UploadType As UploadTypes, FileName As String,
                                 Optional ByVal ReportCls As IProgress(Of ReportStatus) = Nothing,
                                 Optional _proxi As ProxyConfig = Nothing, Optional token As CancellationToken = Nothing) As Task(Of JSON_GetUploadUrl) Implements IClient.Upload
        ' If UploadType is outside the three defined values, no branch runs and the function
        ' returns Nothing.
        Dim fres As JSON_GetUploadUrl

        Select Case UploadType
            Case UploadTypes.FilePath
                ' Only the FilePath and Stream branches require the name to have an extension; a
                ' byte array upload is not checked.
                If Not System.IO.Path.HasExtension(FileName) Then Throw ExceptionCls.CreateException("Invalid File Name", "404")

                fres = Await HTTPMethods.Put(Of JSON_GetUploadUrl)(FileToUpload, UploadTypes.FilePath, fileName:=FileName, ReportCls:=ReportCls)
                ' Each branch checks the server's file_uploaded flag and turns False into an
                ' exception with code "5000".
                If fres.file_uploaded = False Then Throw ExceptionCls.CreateException("Error while trying to Upload File", "5000")

            Case UploadTypes.Stream
                If Not System.IO.Path.HasExtension(FileName) Then Throw ExceptionCls.CreateException("Invalid File Name", "404")
                ' The extension is checked before the type, so a bad name is reported even when
                ' the object is also wrong.
                If Not TypeOf FileToUpload Is System.IO.Stream Then Throw ExceptionCls.CreateException("Expected Stream Object to Found Something Else", "404")

                fres = Await HTTPMethods.Put(Of JSON_GetUploadUrl)(FileToUpload, UploadTypes.Stream, fileName:=FileName, ReportCls:=ReportCls)

                If fres.file_uploaded = False Then Throw ExceptionCls.CreateException("Error while trying to Upload File", "5000")

            Case UploadTypes.BytesArry
                ' A byte array upload only checks the object's type.
                If Not TypeOf FileToUpload Is Byte() Then Throw ExceptionCls.CreateException("Expected Byte() , Found Something Else", "404")
                fres = Await HTTPMethods.Put(Of JSON_GetUploadUrl)(FileToUpload, UploadTypes.BytesArry, fileName:=FileName, ReportCls:=ReportCls)
                If fres.file_uploaded = False Then Throw ExceptionCls.CreateException("Error while trying to Upload File", "5000")

        End Select
        Return fres
    End Function
    ''' <summary>
    ''' Uploads a stream under the given name, as the program's cloud export calls every client.
    ''' True when the service reports the file uploaded.
    ''' </summary>
    Public Async Function Upload2Me(FileToUpload As System.IO.Stream, FileName As String, ReportCls As IProgress(Of ReportStatus), token As CancellationToken) As Task(Of Boolean)
        Dim res = Await Upload(FileToUpload, UploadTypes.Stream, FileName, ReportCls, Nothing, token)
        Return res.file_uploaded
    End Function

    ''' <summary>
    ''' Returns True only when there are no SSL policy errors, so any certificate problem rejects
    ''' the connection.
    ''' </summary>
    Public Shared Function AcceptAllCertifications(sender As Object, certification As System.Security.Cryptography.X509Certificates.X509Certificate,
        chain As System.Security.Cryptography.X509Certificates.X509Chain, sslPolicyErrors As System.Net.Security.SslPolicyErrors) As Boolean
        Return sslPolicyErrors = System.Net.Security.SslPolicyErrors.None
    End Function
    ''' <summary>
    ''' Get All Files List that is Uploaded on Gett
    ''' </summary>
    Public Async Function ListFiles() As Task(Of List(Of JSON_ListFiles)) Implements IClient.ListFiles
        ' This takes the same two steps as GET_GetUploadUrl, so every listing also costs one
        ' share-name request.
        Dim URL = APIbase & NewSDK.APIpath.Filelist.Replace("[SHORTNAME]", (Await GET_GetShareName()).name)
        Dim res = Await HTTPMethods.Get(Of List(Of JSON_ListFiles))(URL)

        Return res
    End Function

#End Region
End Class
