Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace UpthereSDK.JSON
Public Class JSON_Delete
    <JsonProperty("error", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ErrorMessage As String 'error
    Public Property JSON As JToken

    ''' <summary>
    ''' Names of the objects deleted.
    ''' </summary>
    Public Property deleted As List(Of String)
End Class
End Namespace
