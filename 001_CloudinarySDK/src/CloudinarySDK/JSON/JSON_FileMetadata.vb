Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace CloudinarySDK.JSON
    ''' <summary>
    ''' One resource as the Admin API lists it and as an upload answers it.
    ''' </summary>
    Public Class JSON_FileMetadata
        Property JSON As JToken
        Property public_id As String
        Property format As String
        Property version As Long
        Property resource_type As String
        Property type As String
        Property created_at As String
        Property bytes As Long
        Property width As Integer
        Property height As Integer
        Property url As String
        Property secure_url As String
        Property access_mode As String
        Property original_filename As String
        <JsonProperty("tags", NullValueHandling:=NullValueHandling.Ignore)>
        Property tags As New List(Of String)
    End Class
End Namespace
