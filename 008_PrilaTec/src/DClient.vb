' Account calls for the DClient partial class, each aimed at ConnectionSettings.APIbase plus
' "/user/account". Every method builds and disposes its own HttpClient with a JSON Accept header,
' the PrilaTec user agent, a connection-close header and no timeout, then reads the whole response
' before deciding. Success yields either a typed user-info object or True. Any other status throws
' the exception built by ExceptionCls.CreateException from the body's _ErrorMessage and the HTTP
' status code.
Imports System.Net
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports PrilaTec.JSON
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Threading
Imports System.Text


Partial Public Class DClient
    Implements IClient

#Region "Login"

#End Region

#Region "User"
    Public Async Function GetUserInfo() As Task(Of JSON.JSON_UserInfo) Implements IClient.GetUserInfo

        ' Process-wide ServicePointManager setting; the second assignment is the value left in
        ' place.
        System.Net.ServicePointManager.Expect100Continue = False
        System.Net.ServicePointManager.Expect100Continue = True

        ' Replaces the protocol set for the whole process, so every later connection in the
        ' application is limited to TLS 1.2.
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

        Using client = New HttpClient()
            With client.DefaultRequestHeaders
                .Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
                .Add("X-Sds-Auth-Token", ConnectionSettings.authToken)
                .UserAgent.ParseAdd("PrilaTec")
                .ConnectionClose = True
            End With

            ' No timeout and no cancellation token are used, so an unanswered request keeps the
            ' awaiting caller waiting indefinitely.
            client.Timeout = System.Threading.Timeout.InfiniteTimeSpan

            Dim request = New HttpRequestMessage()
            request.Method = HttpMethod.Get
            request.RequestUri = New Uri(ConnectionSettings.APIbase & "/user/account")

            Dim response = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            Using content = response.Content

                ' ... Read the string.
                Dim result = Await content.ReadAsStringAsync()
                Dim StrJson = result
                ' The body is deserialized before the status check, so error responses go through
                ' the same JSON_UserInfo shape and their _ErrorMessage can be read below.
                Dim InfoClass = JsonConvert.DeserializeObject(Of JSON.JSON_UserInfo)(StrJson)

                If response.IsSuccessStatusCode() Then

                    ' Keeps the raw parsed tree next to the typed fields, so callers can reach
                    ' properties the class does not map.
                    InfoClass.JSON = JToken.Parse(StrJson)
                    Return InfoClass

                Else

                    ' Any non-2xx status ends here; for example, a 401 passes the body's
                    ' _ErrorMessage and Unauthorized to CreateException.
                    Throw ExceptionCls.CreateException(InfoClass._ErrorMessage, response.StatusCode)

                End If
            End Using
        End Using

    End Function

    Public Async Function ChangeUserInfo(phone As String, email As String) As Task(Of Boolean) Implements IClient.ChangeUserInfo

        System.Net.ServicePointManager.Expect100Continue = False
        System.Net.ServicePointManager.Expect100Continue = True

        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

        Using client = New HttpClient()
            With client.DefaultRequestHeaders
                .Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
                .Add("X-Sds-Auth-Token", ConnectionSettings.authToken)
                .UserAgent.ParseAdd("PrilaTec")
                .ConnectionClose = True
            End With

            client.Timeout = System.Threading.Timeout.InfiniteTimeSpan

            Dim request = New HttpRequestMessage()
            request.Method = HttpMethod.Put
            request.RequestUri = New Uri(ConnectionSettings.APIbase & "/user/account")


            ' The serialized body carries only the convertUsersToContacts flag, set to True.
            Dim data = New UserInfoUpdateRequest With {.convertUsersToContacts = True}


            Dim SerData = JsonConvert.SerializeObject(data)

            Dim StrContent = New StringContent(SerData, Encoding.UTF8, "application/json")

            request.Content = StrContent

            Dim response = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            Using content = response.Content

                ' ... Read the string.
                Dim result = Await content.ReadAsStringAsync()
                Dim StrJson = result

                ' Success here means exactly 200, which is stricter than the IsSuccessStatusCode
                ' test in GetUserInfo; a 204 takes the error branch.
                If response.StatusCode = HttpStatusCode.OK Then
                    Return True
                Else

                    ' Error bodies are read with the user-info shape so that _ErrorMessage can be
                    ' passed on.
                    Dim InfoClass = JsonConvert.DeserializeObject(Of JSON.JSON_UserInfo)(StrJson)
                    InfoClass.JSON = JToken.Parse(StrJson)
                    Throw ExceptionCls.CreateException(InfoClass._ErrorMessage, response.StatusCode)

                End If
            End Using
        End Using

    End Function

    ''' <summary>
    ''' Unlike the other two methods, this one sends no X-Sds-Auth-Token header and leaves
    ''' Expect100Continue untouched.
    ''' </summary>
    Public Async Function DeleteUser() As Task(Of Boolean) Implements IClient.DeleteUser

        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

        Using client = New HttpClient()
            With client.DefaultRequestHeaders
                .Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
                .UserAgent.ParseAdd("PrilaTec")
                .ConnectionClose = True
            End With

            client.Timeout = System.Threading.Timeout.InfiniteTimeSpan

            Dim request = New HttpRequestMessage()
            request.Method = HttpMethod.Get
            request.RequestUri = New Uri(ConnectionSettings.APIbase & "/user/account")

            Dim response = Await client.SendAsync(request, HttpCompletionOption.ResponseContentRead).ConfigureAwait(False)

            ' The body is read only when the status is not 200.
            If response.StatusCode = HttpStatusCode.OK Then
                Return True
            Else

                ' ... Read the string.
                Dim StrJson = Await response.Content.ReadAsStringAsync()

                ' Error bodies here are read as JSON_DeleteFile, and only _ErrorMessage is taken
                ' from them.
                Dim InfoClass = JsonConvert.DeserializeObject(Of JSON.JSON_DeleteFile)(StrJson)
                Throw ExceptionCls.CreateException(InfoClass._ErrorMessage, response.StatusCode)

            End If
        End Using

    End Function

#End Region

#Region "Config"

#End Region

#Region "Export"

#End Region

#Region "User virtual rooms"

#End Region

#Region "User devices"

#End Region

#Region "Nodes"

#End Region

End Class
