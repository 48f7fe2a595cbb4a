' Maps a storage node (file, folder or room) and the status fields of its response to and from
' JSON through Newtonsoft attributes. The nested classes hold the creator, updater, permission
' flags and key states. Only PreviewUrl is derived: it is built from mediaToken when read.
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports System.IO
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON

    Public Class JSON_FileMetadata

        'Standart
        <JsonPropertyAttribute("code", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _STATUSCODE As Integer

        <JsonPropertyAttribute("debugInfo", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _ErrorMessage As String

        <JsonPropertyAttribute("message", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _MESSAGE As String

        <JsonPropertyAttribute("errorCode", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _ERRORCODE As Object

        Public Property JSON As JToken

        Public Property Id As Integer

        ''' <summary>
        ''' Newtonsoft reads the "type" value either as the enum's number or as its member name.
        ''' </summary>
        <JsonPropertyAttribute("type", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property File_Folder As fileORfolder

        ''' <summary>
        ''' Without a string enum converter, these numbers are what gets serialized, so renumbering
        ''' changes the output.
        ''' </summary>
        Public Enum fileORfolder
            file = 0
            folder = 1
            room = 2
        End Enum

        ''' <summary>
        ''' Properties without an attribute are matched to JSON keys by name, ignoring case when
        ''' deserializing, so "name" fills Name.
        ''' </summary>
        Public Property Name As String
        Public Property parentId As Integer
        Public Property parentPath As String
        Public Property createdAt As DateTime
        Public Property createdBy As Createdby
        Public Property updatedAt As DateTime
        Public Property updatedBy As Updatedby
        Public Property Hash As String
        Public Property fileType As String
        Public Property mediaType As String
        ''' <summary>
        ''' A numeric JSON value is converted to text on reading.
        ''' </summary>
        Public Property Size As String
        Public Property classification As Integer
        Public Property permissions As JSON_Permissions
        Public Property isEncrypted As Boolean
        Public Property encryptionInfo As Encryptioninfo
        Public Property cntDeletedVersions As Integer
        Public Property cntComments As Integer
        Public Property isFavorite As Boolean
        Public Property branchVersion As String
        Public Property mediaToken As String
        ''' <summary>
        ''' This property is computed on every read and has no setter, so deserializing never fills
        ''' it, though serializing writes it out.
        ''' </summary>
        Public ReadOnly Property PreviewUrl As String
            Get
                If Not String.IsNullOrEmpty(mediaToken) Then
                    ' mediaToken fills the {0} placeholder of the pooled format string; an empty
                    ' or missing token gives Nothing.
                    Return String.Format(PrilaTec.Support.StringPool.ReadString(777), mediaToken)
                Else
                    Return Nothing
                End If
            End Get
        End Property

        Public Property Success As Boolean

    End Class

    Public Class Createdby
        Public Property Id As Integer
        Public Property displayName As String
    End Class

    Public Class Updatedby
        Public Property Id As Integer
        Public Property displayName As String
    End Class

    Public Class JSON_Permissions
        'Permissions {'manage': True, 'read': True, 'create': True, 'change': True, 'delete': True, 'manageDownloadShare': True, 'manageUploadShare': True, 'readRecycleBin': True, 'restoreRecycleBin': True, 'deleteRecycleBin': True}
        Public Property manage As Boolean
        Public Property Read As Boolean
        Public Property create As Boolean
        Public Property change As Boolean
        Public Property delete As Boolean
        Public Property manageDownloadShare As Boolean
        Public Property manageUploadShare As Boolean
        Public Property readRecycleBin As Boolean
        Public Property restoreRecycleBin As Boolean
        Public Property deleteRecycleBin As Boolean
    End Class

    Public Class Encryptioninfo
        Public Property userKeyState As String
        Public Property roomKeyState As String
        Public Property dataSpaceKeyState As String
    End Class

End Namespace
