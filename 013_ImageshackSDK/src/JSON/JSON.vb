' Data classes that Newtonsoft.Json fills from the authentication reply: a wrapper with success
' flag, process time, error object and raw token, plus the result holding the auth token and
' account details.
Imports Newtonsoft.Json

Namespace JSON
Public Class JSON_Authentication
    ''' <summary>
    ''' Maps the JSON key "error" onto _error, since Error is a keyword in Visual Basic.
    ''' </summary>
    <JsonProperty("error")>
    Public Property _error As JSON_error

    Public Property [JSON] As Newtonsoft.Json.Linq.JToken

    Public Property success As Boolean

    Public Property process_time As Integer

    Public Property result As JSON_Authentication_Result

End Class
Public Class JSON_Authentication_Result
    Public Property auth_token As String
    Public Property userid As Integer
    Public Property email As String
    Public Property username As String
    Public Property avatar As JSON_Avatar
    Public Property membership As String
    Public Property membership_item_number As Object
    Public Property membership_cookie As Object
    Public Property new_account As Boolean


End Class
End Namespace
