' Gets a one-day access token by posting the email, password, a fixed "day" limit and the API key
' as a URL-encoded form to the token route. It then turns a 200 JSON reply into JSON_Get1DayToken.
' That result holds the access and refresh tokens, the expiry and a nested user with settings and
' storage figures. JSON_Error, Body and Reason describe an error reply.
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports GettSDK.JSON
Imports System.Web

Partial Public Class GetToken
    Shared Async Function Get1DayToken(Email As String, Password As String, Apikey As String) As Task(Of JSON_Get1DayToken)

        Using client = New HttpClient
            client.BaseAddress = New Uri(Routes.getTokenUrl)

            Dim Properties = New With {
.email = Email,
.password = Password,
.limit = "day",
.apikey = Apikey
}
            ' Reflection turns each readable property of the anonymous object into a form field
            ' named after that property. The form therefore carries the keys email, password,
            ' limit and apikey.
            Dim form = (From p In Properties.GetType.GetProperties
                        Where p.CanRead
                        Select p.Name,
                               Value = p.GetValue(Properties, Nothing)).
                        ToDictionary(Function(p) p.Name,
                                     Function(p) CStr(p.Value))
            Dim content = New FormUrlEncodedContent(form)

            ' The token URL is both the base address and the request target, so the form is posted
            ' to that exact URL.
            Dim response As HttpResponseMessage = Await client.PostAsync(client.BaseAddress, content)

            ' The body is read before the status is checked, so it is read for every reply.
            Dim JSONString As String = Await response.Content.ReadAsStringAsync()
            Dim json_result As JSON_Get1DayToken
            ' Only status 200 is deserialized. Any other status leaves json_result at its default
            ' Nothing, and that Nothing is returned to the caller.
            Select Case response.StatusCode
                Case 200
                    json_result = JsonConvert.DeserializeObject(Of JSON_Get1DayToken)(JSONString)

            End Select
            Return json_result
        End Using
    End Function

    Private Structure Credentials
        Private _email As String
        Private _password As String
        Private _apiKey As String
        Sub New(ByVal email As String, ByVal password As String, ByVal apiKey As String)
            _email = email
            _password = password
            _apiKey = apiKey
        End Sub
    End Structure
End Class

Namespace JSON
Public Class JSON_Error
    Public Property message As String
    Public Property body As Body
    Public Property login As Integer
    Public Property reason As Reason
    Public Property success As Boolean

    ''' <summary>
    ''' Reads err through body, so body must be present in the parsed reply for this property to
    ''' give a value.
    ''' </summary>
    Public ReadOnly Property _ErrorMessage As String
        Get
            Return body.err
        End Get
    End Property
End Class
Public Class Body
    Public Property err As String
End Class
Public Class Reason
    Public Property [error] As String
End Class

Public Class JSON_Get1DayToken
    Public Property JSON As JToken
    Public Property user As JSON_GetToken_User
    Public Property accesstoken As String
    Public Property refreshtoken As String
    Public Property expires As Integer
    Public Property status As String
    Public Property fullname As String
    Public Property login As Integer
End Class

Public Class JSON_GetToken_User
    Public Property accountUnverified As Boolean
    Public Property anon As Boolean
    Public Property email As String
    Public Property fullname As String
    Public Property settings As JSON_GetToken_Settings
    Public Property type As String
    Public Property userid As String
    Public Property id As String
    Public Property storage As JSON_GetToken_Storage
End Class

Public Class JSON_GetToken_Settings
    Public Property emailVerified As Boolean
End Class

Public Class JSON_GetToken_Storage
    Public Property limit As Integer
    Public Property used As Integer
    Public Property extra As Integer
    Public Property free As Integer
End Class
End Namespace
