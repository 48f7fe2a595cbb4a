Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Namespace JSON
''' <summary>
''' Same fields as JSON_ReplacePage. DELETE_DeletePage assigns JSON after deserializing.
''' </summary>
Partial Public Class JSON_DeletePage 'Sth like Savepage
    Public Property JSON As JToken 'Result In JsON Format
    Property status As String 'true Or false
    Property message As String ' page is successfully removed Or Not
    Property error_msg As String 'if Problems happen
    Property error_type As String 'error code
End Class
End Namespace
