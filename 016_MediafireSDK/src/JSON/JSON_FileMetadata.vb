' Describes one file's metadata as Json.NET fills it, renaming quickkey and filename, and adds a
' computed image link and a nested links object.
Imports Newtonsoft.Json

Namespace JSON
Public Class JSON_FileMetadata
    <JsonProperty(PropertyName:="quickkey",
                NullValueHandling:=NullValueHandling.Ignore)>
    Public Property FileID As String
    Public Property hash As String

    <JsonProperty(PropertyName:="filename",
                NullValueHandling:=NullValueHandling.Ignore)>
    Public Property name As String

    Public Property size As String
    Public Property privacy As FMutilities.PrivacyEnum
    Public Property created As String
    Public Property password_protected As String
    Public Property mimetype As String
    Public Property filetype As FMutilities.FilesFilterEnum
    Public Property view As String
    Public Property permissions As JSON_FolderPermissions
    Public Property downloads As String
    Public Property views As String
    Public Property links As JSON_ListFolder_Links

    ''' <summary>
    ''' For image files only, fills the format string from MediafireServers.S with the first eight
    ''' characters of hash as argument 0 and FileID as argument 1, so hash "abcdef0123" supplies
    ''' "abcdef01". Other file types get Nothing. hash must be set for images, and a hash shorter
    ''' than eight characters is used whole.
    ''' </summary>
    Public ReadOnly Property ImgUrl As String
        Get
            If filetype = FMutilities.FilesFilterEnum.image Then
                Dim s As String = String.Format(
                    FMutilities.MediafireServers.S(FMutilities.ConstantsEnum.E), New String(hash.Take(8).ToArray), FileID)
                Return s
            Else
                Return Nothing
            End If
        End Get
    End Property
    Public Sub New()
    End Sub
End Class

Public Class JSON_ListFolder_Links
    Public Property normal_download As String
    Public Property view As String
    Public Sub New()
    End Sub
End Class
End Namespace
