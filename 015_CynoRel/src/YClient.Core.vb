Imports System.IO
Imports System.Net.Http
Imports System.Threading
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports CynoRel.JSONyandex

Partial Public Class YClient
    Implements IClient

    ''' <summary>Which disk the paths of this client lie on.</summary>
    Public Enum DestinationType
        Yandex
    End Enum

    Public Property authToken As String
    Public Property Destination As DestinationType

    Public ReadOnly APIbase As String = "https://cloud-api.yandex.net/v1/disk"
    Private ReadOnly httpYandexiskAPI As String = APIbase & "/resources?"
    Private ReadOnly SUP_GET As String = APIbase & "/resources"
    Private ReadOnly SUP_PUT As String = APIbase & "/resources"
    Private ReadOnly SUP_POST As String = APIbase & "/resources/move"
    Private ReadOnly SUP_DEL As String = APIbase & "/resources"

    Public Sub New(token As String, type As DestinationType)
        authToken = token
        Destination = type
    End Sub

    ''' <summary>
    ''' A path as the service takes it: "docs/a.txt" and "/docs/a.txt" become "disk:/docs/a.txt";
    ''' a path that names its disk ("disk:/", "app:/") stays as it is.
    ''' </summary>
    Public Function ToStr(path As String) As String
        If path Is Nothing Then Return Nothing
        If path.StartsWith("disk:", StringComparison.OrdinalIgnoreCase) OrElse path.StartsWith("app:", StringComparison.OrdinalIgnoreCase) Then Return path
        Return "disk:/" & path.TrimStart("/"c)
    End Function

    ''' <summary>A list of names as one comma-separated value.</summary>
    Public Function ToStr(values As String()) As String
        Return String.Join(",", values)
    End Function

    ''' <summary>
    ''' Asks for the download link of tar and saves what it serves under dest: as tar's own name in
    ''' the folder dest when preserveName, otherwise as the file dest. An existing file is replaced
    ''' only with OverwriteMode; DeleteTarget deletes tar on the disk afterwards.
    ''' </summary>
    Private Async Function DownloadItem(tar As String, dest As String, Optional preserveName As Boolean = True, Optional OverwriteMode As Boolean = False, Optional DeleteTarget As Boolean = False) As Task
        Dim props As New Dictionary(Of String, String)
        props.Add("path", ToStr(tar))
        Dim target = If(preserveName, Path.Combine(dest, Path.GetFileName(tar)), dest)
        If File.Exists(target) AndAlso Not OverwriteMode Then
            Throw ExceptionCls.CreateException("The file " & target & " already exists.")
        End If
        Using client As New HttpClient()
            client.DefaultRequestHeaders.Add("Authorization", "OAuth " & Me.authToken)
            Dim link As JSONLink
            Using response = Await client.GetAsync(SUP_GET & "/download" & YdXutilities.AsQueryString(props)).ConfigureAwait(False)
                Dim json = Await response.Content.ReadAsStringAsync
                link = JsonConvert.DeserializeObject(Of JSONLink)(json)
                If Not response.IsSuccessStatusCode Then
                    Throw ExceptionCls.CreateException(link.description, CStr(CInt(response.StatusCode)))
                End If
            End Using
            Using response = Await client.GetAsync(link.href, HttpCompletionOption.ResponseHeadersRead).ConfigureAwait(False)
                If Not response.IsSuccessStatusCode Then
                    Throw ExceptionCls.CreateException(response.ReasonPhrase, CStr(CInt(response.StatusCode)))
                End If
                Dim folder = Path.GetDirectoryName(Path.GetFullPath(target))
                Directory.CreateDirectory(folder)
                Using input = Await response.Content.ReadAsStreamAsync, output = File.Create(target)
                    Await input.CopyToAsync(output).ConfigureAwait(False)
                End Using
            End Using
        End Using
        If DeleteTarget Then
            Await DeleteResource(tar)
        End If
    End Function

    ''' <summary>
    ''' Uploads the stream as name: asks for the upload link of the path and sends the bytes to it.
    ''' True when the service took them (201 Created, or 202 while it still stores them).
    ''' </summary>
    Public Async Function Upload2Me(stream As Stream, name As String, ReportCls As IProgress(Of ReportStatus), token As CancellationToken) As Task(Of Boolean)
        Dim link = Await CreateUploadLink(name)
        Dim total As Long = If(stream.CanSeek, stream.Length - stream.Position, 0)
        ReportCls?.Report(New ReportStatus With {.TextStatus = "Uploading " & name, .ProgressPercentage = "0", .BytesTransferred = "0", .TotalBytes = CStr(total)})
        Using client As New HttpClient()
            Using content As New StreamContent(stream)
                Using response = Await client.PutAsync(link.href, content, token).ConfigureAwait(False)
                    Dim done = response.StatusCode = Net.HttpStatusCode.Created OrElse response.StatusCode = Net.HttpStatusCode.Accepted
                    ReportCls?.Report(New ReportStatus With {.TextStatus = If(done, "Uploaded " & name, response.ReasonPhrase), .ProgressPercentage = If(done, "100", "0"),
                                                             .BytesTransferred = If(done, CStr(total), "0"), .TotalBytes = CStr(total), .Finished = True, .OperationStatus = response.StatusCode})
                    Return done
                End Using
            End Using
        End Using
    End Function
End Class

''' <summary>Query strings from dictionaries, without the leading "?".</summary>
Public Module DictionaryExtensions
    <System.Runtime.CompilerServices.Extension>
    Public Function AsQueryString(parameters As Dictionary(Of String, String)) As String
        Return String.Join("&", parameters.Select(Function(p) System.Web.HttpUtility.UrlEncode(p.Key) & "=" & System.Web.HttpUtility.UrlEncode(p.Value)))
    End Function
End Module
