Imports System.IO
Imports System.Net.Http
Imports System.Threading

Namespace PrireLor.ZohoDocsSDK
    ''' <summary>
    ''' The client the program creates with its access token: sets the token every call of this part
    ''' reads and builds one entry point per area.
    ''' </summary>
    Public Class ZClient

        Public Sub New(Token As String)
            AccessToken = Token
            File = New File
            Folder = New Folder
            Listing = New Listing
            Sharing = New Sharing
            Tags = New Tags
        End Sub

        ''' <summary>
        ''' The access token (one for the whole process, as the calls read it).
        ''' </summary>
        Public Property AccessToken As String
            Get
                Return Z.AccessToken
            End Get
            Set(value As String)
                Z.AccessToken = value
            End Set
        End Property

        Public Property File As IFile
        Public Property Folder As IFolder
        Public Property Listing As IListing
        Public Property Sharing As ISharing
        Public Property Tags As ITags

        ''' <summary>
        ''' Uploads the stream as FileName to the root folder, as the program's cloud export calls
        ''' every client. True when the service answers the stored document.
        ''' </summary>
        Public Async Function Upload2Me(FileToUpload As Stream, FileName As String, ReportCls As IProgress(Of ReportStatus), token As CancellationToken) As Task(Of Boolean)
            Dim total As Long = If(FileToUpload.CanSeek, FileToUpload.Length - FileToUpload.Position, 0)
            ReportCls?.Report(New ReportStatus With {.TextStatus = "Uploading " & FileName, .ProgressPercentage = "0", .BytesTransferred = "0", .TotalBytes = CStr(total)})
            Dim reply = Await File.UploadLocal(FileToUpload, FileName, ZohoDocsSDK.File.UploadTypes.Stream, ReportCls:=ReportCls, token:=token)
            Dim done = reply IsNot Nothing AndAlso reply.response?.result?.DocumentDetail IsNot Nothing
            ReportCls?.Report(New ReportStatus With {.TextStatus = If(done, "Uploaded " & FileName, reply?.TheError), .ProgressPercentage = If(done, "100", "0"),
                                                     .BytesTransferred = If(done, CStr(total), "0"), .TotalBytes = CStr(total), .Finished = True})
            Return done
        End Function
    End Class

    Partial Public Class Sharing
        ''' <summary>
        ''' The Sharing whose ListPublicLink DownloadPublicFile reads the link's details with.
        ''' </summary>
        Private Shared ReadOnly Property SharingCls As Sharing
            Get
                Return New Sharing
            End Get
        End Property
    End Class

    ''' <summary>
    ''' One blocking HTTP request: Action is the address; Send fills Response.
    ''' </summary>
    Public Class TcpClientHttpRequest
        Public Property Action As String
        Public Property Method As String = "GET"
        Public Property UserAgent As String
        Public Property Response As TcpClientHttpResponse

        Public Sub Send()
            Using client As New HttpClient()
                Dim req As New HttpRequestMessage(New HttpMethod(Method), Action)
                If UserAgent IsNot Nothing Then req.Headers.TryAddWithoutValidation("User-Agent", UserAgent)
                Using resp = client.SendAsync(req).GetAwaiter().GetResult()
                    resp.EnsureSuccessStatusCode()
                    Response = New TcpClientHttpResponse With {.GetStream = New ResponseBody(resp.Content.ReadAsByteArrayAsync().GetAwaiter().GetResult())}
                End Using
            End Using
        End Sub
    End Class

    Public Class TcpClientHttpResponse
        ''' <summary>The body, read as a stream or as its bytes.</summary>
        Public Property GetStream As ResponseBody
    End Class

    Public Class ResponseBody
        Inherits MemoryStream

        Public Sub New(data As Byte())
            MyBase.New(data)
        End Sub

        Public Shared Widening Operator CType(body As ResponseBody) As Byte()
            Return body.ToArray()
        End Operator
    End Class
End Namespace
