' Holds one image as deserialized from a JSON response, with its stats, owner and album.
Namespace JSON
Public Class JSON_Image
    Property description As String
    Property tags As Object
    Property views As Integer
    Property moderated As Boolean
    Property comments_count As Integer
    Property comments_disabled As Boolean
    Property filter As Integer
    Property block_downloading As Boolean
    Property featured As Boolean
    Property copyright As String
    Property next_images As Object
    Property prev_images As Object
    Property id As String
    Property server As Integer
    Property bucket As Integer
    Property filename As String
    ''' <summary>
    ''' The stored value is only part of the link; reads always prepend Code.LINK_FFFF, and writes
    ''' store the raw value without the prefix.
    ''' </summary>
    Property direct_link As String
        Get
            ' If no link was set, the & operator treats Nothing as empty, so the getter returns
            ' the prefix alone.
            Return Code.LINK_FFFF & _direct_link
        End Get
        Set(value As String)
            _direct_link = value
        End Set
    End Property
    Dim _direct_link As String
    Property original_filename As String
    Property title As String
    Property album As JSON_Album
    Property creation_date As Integer
    ''' <summary>
    ''' The attribute maps the JSON key public, which is a VB keyword, onto this property.
    ''' </summary>
    <Newtonsoft.Json.JsonProperty("public")>
    Property _public As Boolean
    Property hidden As Boolean
    Property filesize As Integer
    Property width As Integer
    Property height As Integer
    Property likes As Integer
    Property liked As Boolean
    Property is_owner As Boolean
    Property owner As JSON_Owner
    Property adult_content As Boolean
End Class
End Namespace
