' Logs a user in by posting form-encoded credentials to the Imageshack authentication endpoint and
' parsing the JSON reply into JSON_Authentication. The HttpClient comes from GetHTTPWebRequest
' with the optional proxy settings, and the Using block disposes it when the call ends. The
' exception, proxy and progress classes are plain holders used by the rest of the SDK.
Imports System.Security
Imports System.Security.Cryptography
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Serialization
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports System.Net.Http.Headers

Public Class ImageshackException
    Inherits Exception
    Public Sub New(ByVal errorMessage As String, ByVal errorCode As String)
        MyBase.New(errorMessage)
    End Sub
End Class

Public Class ExceptionCls
    ''' <summary>
    ''' Only builds the ImageshackException with errorMesage as its message; the caller decides
    ''' whether to throw it.
    ''' </summary>
    Public Shared Function CreateException(ByVal errorMesage As String, ByVal errorCode As String) As ImageshackException
        Return (New ImageshackException(errorMesage, errorCode))
    End Function
End Class

Public Class ProxyConfig
    Public Property SetProxi As Boolean
    Public Property ProxiIP As String
    Public Property ProxiPort As String
End Class

Public Class ReportStatus
    Public Property ProgressPercentage As String
    Public Property BytesTransferred As String
    Public Property TotalBytes As String
    Public Property TextStatus As String
    Public Property Finished As Boolean
End Class

Partial Public Class Get_Token
    Public Shared Async Function GET_AuthToken(UsernameOrEmail As String, Password As String,
                              Optional SetCookies As Boolean = False, Optional RememberMe As Boolean = False,
                              Optional _proxi As ProxyConfig = Nothing,
                              Optional token As System.Threading.CancellationToken = Nothing) As Task(Of JSON.JSON_Authentication)


        Using cn As HttpClient = GetHTTPWebRequest(_proxi)
            ' The Boolean options go into a String dictionary through Visual Basic's conversion,
            ' so they are sent as "True" or "False".
            Dim from = New FormUrlEncodedContent(
                New Dictionary(Of String, String) From
                {
                    {"username", UsernameOrEmail},
                    {"password", Password},
                    {"set_cookies", SetCookies},
                    {"remember_me", RememberMe}
                })
            Dim response = Await cn.PostAsync("https://imageshack.com/auth/", from)
            Dim responseContent As String = Await response.Content.ReadAsStringAsync
            ' Any HTTP status reaches this parse, so success and _error on the returned object are
            ' what show whether the login worked.
            Dim result = JsonConvert.DeserializeObject(Of JSON.JSON_Authentication)(responseContent)
            Return result
        End Using
    End Function
End Class
