' Holds the JSON that Newtonsoft.Json deserializes for a file, folder or room node, together with
' the error fields (code, debugInfo, message, errorCode) that a failed response carries.
' Properties without a JsonProperty attribute are matched to JSON keys by name. Two read-only
' properties are computed from the deserialized values: a preview URL built from mediaToken, and a
' shared flag built from the download share count.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON
    Public Class JSON_FileFolderMetadata
        ''' <summary>
        ''' With NullValueHandling.Ignore, a JSON "code": null is skipped, so this Integer keeps its
        ''' default of 0 instead of failing to deserialize.
        ''' </summary>
        <JsonProperty(PropertyName:="code", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _STATUSCODE As Integer

        <JsonProperty(PropertyName:="debugInfo", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _ErrorMessage As String

        <JsonProperty(PropertyName:="message", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _MESSAGE As String

        ''' <summary>
        ''' No As clause, so this is typed Object and holds whatever the JSON value becomes, such as
        ''' a Long for a number.
        ''' </summary>
        <JsonProperty(PropertyName:="errorCode", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _ERRORCODE

        Public Property JSON As JToken

        ''' <summary>
        ''' The "type" value may be a number or an enum name, so either 1 or "folder" gives
        ''' fileORfolder.folder.
        ''' </summary>
        <JsonProperty(PropertyName:="type", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property File_Folder As fileORfolder
        Public Property id As Integer
        Public Property name As String
        Public Property parentId As Integer
        Public Property parentPath As String
        Public Property createdAt As Date
        Public Property createdBy As Createdby
        Public Property updatedAt As Date
        Public Property updatedBy As Updatedby
        Public Property size As String
        Public Property permissions As JSON_Permissions
        Public Property isEncrypted As Boolean
        Public Property encryptionInfo As Encryptioninfo

        '------folders-------
        <JsonProperty(PropertyName:="cntChildren", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property ChildrensCount As Integer
        '------folders-------

        Public Property cntDeletedVersions As Integer
        Public Property cntComments As Integer
        Public Property isFavorite As Boolean
        Public Property branchVersion As String
        Public Property cntDownloadShares As Integer
        Public Property classification As Integer
        Public Property inheritPermissions As Boolean
        Public Property hasActivitiesLog As Boolean
        Public Property hasRecycleBin As Boolean
        Public Property children As List(Of Object)
        Public Property hash As String
        Public Property fileType As String
        Public Property mediaType As String
        Public Property mediaToken As String
        Public Property Success() As Boolean
        Public ReadOnly Property PreviewUrl() As String
            Get
                ' A missing or empty token yields Nothing, so no URL is formatted with a blank
                ' token.
                If String.IsNullOrEmpty(mediaToken) Then Return Nothing
                ' The format string is read from the string pool, and mediaToken fills its
                ' placeholder.
                Return String.Format(PrilaTec.Support.StringPool.ReadString(777), mediaToken)
            End Get
        End Property
        Public ReadOnly Property IsShared As Boolean
            Get
                ' Any nonzero count counts as shared: a count of 2 gives True and 0 gives False.
                If cntDownloadShares = 0 Then Return False Else Return True
            End Get
        End Property
        Public Enum fileORfolder
            file = 0
            folder = 1
            room = 2
        End Enum
    End Class
End Namespace
