' Holds one metadata record for a file, folder or room, filled by Newtonsoft.Json from the
' server's JSON reply. Attributed properties rename keys such as code, message, debugInfo and
' errorCode, so the same object can carry either item data or an error reply. Unattributed
' properties bind to JSON keys by their own names. PreviewUrl derives a relative media path from
' mediaToken each time it is read, and the nested enum decodes the type field.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON
''' <summary>
''' JSON response of the API method #GetFoldersRoomsFilesMetadata()
''' </summary>
Public Class JSON_FileFolderRoomMetadata

    ''' <summary>
    ''' NullValueHandling.Ignore makes a JSON null skip the setter, so Integer members stay 0
    ''' instead of failing to convert null.
    ''' </summary>
    <JsonProperty("cntChildren", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property ChildrensCount As Integer

    <JsonProperty("code", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _STATUSCODE As Integer

    <JsonProperty("debugInfo", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ErrorMessage As String

    <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _MESSAGE As String

    ''' <summary>
    ''' Typed as Object so errorCode is accepted whatever JSON type it arrives as.
    ''' </summary>
    <JsonProperty("errorCode", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ERRORCODE As Object

    Public Property JSON As JToken

    Public Property id As Integer

    ''' <summary>
    ''' The type string is matched to the fileORfolder member names, so file, folder or room selects
    ''' the member.
    ''' </summary>
    <JsonProperty("type", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property File_Folder As fileORfolder

    Public Property name As String

    Public Property parentId As Integer

    Public Property parentPath As String

    Public Property createdAt As Date

    Public Property createdBy As Createdby

    Public Property updatedAt As Date

    Public Property updatedBy As Updatedby

    Public Property hash As String

    Public Property fileType As String

    Public Property mediaType As String

    Public Property size As String

    Public Property classification As Integer
    Public Property permissions As JSON_Permissions
    Public Property isEncrypted As Boolean
    Public Property encryptionInfo As Encryptioninfo
    Public Property cntDeletedVersions As Integer
    Public Property cntComments As Integer
    Public Property isFavorite As Boolean
    Public Property branchVersion As String

#Region "Media Token only for images"
    ''' <summary>
    ''' Only when its a image(JPG/PNG/TIFF/BMP) you will a Token here
    ''' </summary>
    Public Property mediaToken As String
    Public Property expireAt As Date

    Public ReadOnly Property PreviewUrl As String
        Get
            ' Example: mediaToken abc gives /core/v4/media?mediaToken=abc; a null or empty token
            ' yields Nothing rather than a URL with an empty parameter.
            Return If(Not String.IsNullOrEmpty(mediaToken), String.Format("/core/v4/media?mediaToken={0}", mediaToken), Nothing)
        End Get
    End Property
#End Region


    Public Property notes As String
    Public Property cntDownloadShares As Integer
    Public Property cntUploadShares As Integer
    Public Property recycleBinRetentionPeriod As Integer
    Public Property quota As Integer
    Public Property children As List(Of Object)



    'BELOW ONLY FOR ROOMs LISTING

    ''' <summary>
    ''' rooms not accessible for current user: -1
    ''' </summary>
    Public Property cntAdmins As Integer

    ''' <summary>
    ''' rooms not accessible for current user: -1
    ''' </summary>
    Public Property cntUsers As Integer

    Public Property inheritPermissions As Boolean
    Public Property hasActivitiesLog As Boolean
    Public Property hasRecycleBin As Boolean

    ''' <summary>
    ''' Members take the values 0, 1 and 2, so a reply without a type key leaves File_Folder at
    ''' file.
    ''' </summary>
    Public Enum fileORfolder
        file
        folder
        room
    End Enum

End Class

End Namespace
