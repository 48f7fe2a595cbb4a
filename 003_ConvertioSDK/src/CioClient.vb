' Wraps a remote conversion service's HTTP API in four async calls: start a conversion from a web
' page URL, poll a job's status, fetch a finished job's output as base64, and list conversions.
' Each call sets TLS 1.2, builds its own HttpClient and request, and sends it. The JSON reply is
' deserialized into a matching result type. On HTTP 200 the raw reply is also parsed into the
' result's JSON property. Any other status throws the exception built from the reply's error and
' code fields. The two POST calls send the authToken field as apikey in the JSON body.
Imports ConvertioSDK.JSON
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net
Imports System.Net.Http
Imports System.Text

Partial Public Class CioClient
    Implements ICioClient

    ''' <summary>
    ''' Starts a conversion job for the page at WebPageUrl and returns the service's reply, which a
    ''' caller can pass to GetStatusOfConversion and GetConversionAsBase64.
    ''' </summary>
    Public Async Function WebPageUrl2Img(WebPageUrl As String, FileName As String, output_format As outputformatEnum) As Task(Of JSON_StartaNewConversion) Implements ICioClient.WebPageUrl2Img
        ' SecurityProtocol is a process-wide setting, so every connection opened afterwards in the
        ' process uses TLS 1.2 only.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client As New HttpClient()
            Dim request As New HttpRequestMessage()
            request.RequestUri = New Uri("UNREADABLE_STRING_164")
            request.Method = HttpMethod.Post
            ' Enum values are sent by member name via ToString, so renaming an outputformatEnum
            ' member changes the format string sent to the service.
            Dim requestBody = New UrlConversionRequest With {
                .apikey = authToken,
                .input = "UNREADABLE_STRING_229",
                .file = WebPageUrl,
                .filename = FileName,
                .outputformat = output_format.ToString()
            }
            Dim bodyJson As String = JsonConvert.SerializeObject(requestBody)
            Dim bodyEncoding As Encoding = Encoding.UTF8
            Dim mediaType As String = "UNREADABLE_STRING_236"
            Dim content As New StringContent(bodyJson, bodyEncoding, mediaType)
            request.Content = content
            ' ResponseContentRead makes SendAsync finish only after the whole body is buffered, so
            ' the read below works on content already in memory.
            Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using responseContent As HttpContent = response.Content
                    Dim responseString As String = Await responseContent.ReadAsStringAsync()
                    ' The reply is deserialized before the status check because the error branch
                    ' needs the error and code fields from this same object.
                    Dim result As JSON_StartaNewConversion = JsonConvert.DeserializeObject(Of JSON_StartaNewConversion)(responseString)
                    If response.StatusCode = HttpStatusCode.OK Then
                        ' The reply string is parsed a second time into a JToken, so callers can
                        ' read fields the typed result doesn't declare.
                        result.JSON = JToken.Parse(responseString)
                        Return result
                    Else
                        ' Non-200 replies never return a result; CStr turns the code field into a
                        ' string for CreateException.
                        Throw ExceptionCls.CreateException(result.error, CStr(result.code))
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Reads the status of one job with a GET and no body; only ConversionJobID identifies the job
    ''' in the request.
    ''' </summary>
    Public Async Function GetStatusOfConversion(ConversionJobID As String) As Task(Of JSON_GetStatusOfConversion) Implements ICioClient.GetStatusOfConversion
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client As New HttpClient()
            Dim request As New HttpRequestMessage()
            ' The job id is placed into the URI template by String.Format, so the id text becomes
            ' part of the path or query as given.
            request.RequestUri = New Uri(String.Format("UNREADABLE_STRING_534", ConversionJobID))
            request.Method = HttpMethod.Get
            Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using responseContent As HttpContent = response.Content
                    Dim responseString As String = Await responseContent.ReadAsStringAsync()
                    Dim result As JSON_GetStatusOfConversion = JsonConvert.DeserializeObject(Of JSON_GetStatusOfConversion)(responseString)
                    If response.StatusCode = HttpStatusCode.OK Then
                        result.JSON = JToken.Parse(responseString)
                        Return result
                    Else
                        Throw ExceptionCls.CreateException(result.error, CStr(result.code))
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Fetches a job's output encoded as base64; the flow matches GetStatusOfConversion except for
    ''' the URI template and result type.
    ''' </summary>
    Public Async Function GetConversionAsBase64(ConversionJobID As String) As Task(Of JSON_GetConversionAsBase64) Implements ICioClient.GetConversionAsBase64
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client As New HttpClient()
            Dim request As New HttpRequestMessage()
            request.RequestUri = New Uri(String.Format("UNREADABLE_STRING_619", ConversionJobID))
            request.Method = HttpMethod.Get
            Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using responseContent As HttpContent = response.Content
                    Dim responseString As String = Await responseContent.ReadAsStringAsync()
                    Dim result As JSON_GetConversionAsBase64 = JsonConvert.DeserializeObject(Of JSON_GetConversionAsBase64)(responseString)
                    If response.StatusCode = HttpStatusCode.OK Then
                        result.JSON = JToken.Parse(responseString)
                        Return result
                    Else
                        Throw ExceptionCls.CreateException(result.error, CStr(result.code))
                    End If
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Posts to the same URI string used by WebPageUrl2Img and sends a filter and count instead of
    ''' a file.
    ''' </summary>
    Public Async Function ListAllConversions(ListType As statusEnum, Limit As Integer) As Task(Of JSON_ListAllConversions) Implements ICioClient.ListAllConversions
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Using client As New HttpClient()
            Dim request As New HttpRequestMessage()
            request.RequestUri = New Uri("UNREADABLE_STRING_164")
            request.Method = HttpMethod.Post
            Dim requestBody As New ListConversionsRequest
            requestBody.apikey = authToken
            ' The status filter is sent as the statusEnum member name; Limit is passed through as
            ' given.
            requestBody.status = ListType.ToString()
            requestBody.limit = Limit
            Dim bodyJson As String = JsonConvert.SerializeObject(requestBody)
            Dim bodyEncoding As Encoding = Encoding.UTF8
            ' Uses the same media type string as WebPageUrl2Img, so both POST bodies are labelled
            ' identically.
            Dim content As New StringContent(bodyJson, bodyEncoding, "UNREADABLE_STRING_236")
            request.Content = content
            Using response As HttpResponseMessage = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)
                Using responseContent As HttpContent = response.Content
                    Dim responseString As String = Await responseContent.ReadAsStringAsync()
                    Dim result As JSON_ListAllConversions = JsonConvert.DeserializeObject(Of JSON_ListAllConversions)(responseString)
                    If response.StatusCode = HttpStatusCode.OK Then
                        result.JSON = JToken.Parse(responseString)
                        Return result
                    Else
                        Throw ExceptionCls.CreateException(result.error, CStr(result.code))
                    End If
                End Using
            End Using
        End Using
    End Function

End Class
