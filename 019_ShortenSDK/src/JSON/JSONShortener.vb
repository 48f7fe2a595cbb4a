' Result types that Json.NET fills from each shortener's reply. Properties without attributes bind
' to reply keys by name, case-insensitively by Json.NET default.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON
Public Class JSON_ISGD
    Inherits JSON_Base
    ''' <summary>
    ''' The attribute maps the reply's errormessage key, and a JSON null leaves the property unset.
    ''' </summary>
    <JsonProperty("errormessage", NullValueHandling:=NullValueHandling.Ignore)>
    Property _ErrorMessage As String
    <JsonProperty("errorcode", NullValueHandling:=NullValueHandling.Ignore)>
    Property _ErrorCode As Integer
    Property JSON As JToken
    Property shorturl As String
    Property Success As Boolean

End Class

Public Class JSON_Teknik
    Inherits JSON_Base
    Property Success As Boolean
    Property shorturl As String
    Property JSON As JToken
    ''' <summary>
    ''' Filled from a nested result object that holds the short and original URLs.
    ''' </summary>
    Property result As Result
End Class

Public Class Result
    Property shortUrl As String
    Property originalUrl As String
End Class

Public Class JSON_TwoGP
    Inherits JSON_Base
    Property Success As Boolean
    Property JSON As JToken
    ''' <summary>
    ''' The name is bracketed because Error is a reserved word in Visual Basic.
    ''' </summary>
    Property [error] As _Error
    Property url As String
    Property shorturl As String
    Property target_host As String
    Property host As String
    Property stat_url As String
    Property expire_date As String
    Property share As String
    Property twitter_url As String
    Property facebook_url As String

End Class

End Namespace
