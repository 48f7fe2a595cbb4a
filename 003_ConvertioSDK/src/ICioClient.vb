' Defines the client contract for a conversion service. A job is started from a URL, a web page or
' HTML, and the job ID it returns is then used to poll the job's status, fetch the result as
' Base64 or as a stream, or list jobs. The download and HTML methods also take an optional
' progress reporter, proxy settings and cancellation token.
Imports ConvertioSDK.JSON
Imports System.Threading
Imports System.IO

Public Interface ICioClient
    Function StartNewConversion(url As String, filename As String, outputformat As CioClient.outputformatEnum) As Task(Of JSON_StartaNewConversion)
    ''' <summary>
    ''' The reply's BytesStream property decodes the same Base64 content that GetConversionAsBase64
    ''' returns.
    ''' </summary>
    Function GetConversionAsBytesStream(ConversionJobID As String) As Task(Of JSON_GetConversionAsBytesStream)
    Function WebPageUrl2Img(WebPageUrl As String, FileName As String, output_format As CioClient.outputformatEnum) As Task(Of JSON_StartaNewConversion)
    Function GetStatusOfConversion(ConversionJobID As String) As Task(Of JSON_GetStatusOfConversion)
    Function GetConversionAsBase64(ConversionJobID As String) As Task(Of JSON_GetConversionAsBase64)
    Function ListAllConversions(ListType As CioClient.statusEnum, Limit As Integer) As Task(Of JSON_ListAllConversions)
    ''' <summary>
    ''' Returns a plain Task with no value, unlike DownloadFileAsStream, which hands back a Stream.
    ''' </summary>
    Function DownloadImageFile(FileUrl As String, FileSaveDir As String, FileName As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional token As CancellationToken = Nothing) As Task
    Function DownloadFileAsStream(FileUrl As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional token As CancellationToken = Nothing) As Task(Of Stream)
    Function HTML2PDF(HtmlFilePath As String, FileName As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional token As CancellationToken = Nothing) As Task(Of JSON_StartaNewConversion)
    ''' <summary>
    ''' HtmlCode is typed Object, so any value is accepted at compile time.
    ''' </summary>
    Function HtmlCode2PDF(HtmlCode As Object, FileName As String, Optional ReportCls As IProgress(Of ReportStatus) = Nothing, Optional _proxi As ProxyConfig = Nothing, Optional token As CancellationToken = Nothing) As Task(Of JSON_StartaNewConversion)
End Interface
