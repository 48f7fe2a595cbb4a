' Holds one album as deserialized from a JSON response, including its owner and images.
Namespace JSON
Public Class JSON_Album
    Property id As String
    Property title As String
    Property creation_date As Integer
    ''' <summary>
    ''' Public is a VB keyword, so the attribute maps the JSON key public onto this property.
    ''' </summary>
    <Newtonsoft.Json.JsonProperty("public")>
    Property _public As Boolean
    Property password_protected As Boolean
    Property is_owner As Boolean
    Property is_following As Boolean
    Property owner As JSON_Owner
    Property total As Integer
    Property special As Boolean
    Property images As List(Of JSON_Image)
End Class
End Namespace
