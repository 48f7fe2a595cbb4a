' Holds Newtonsoft.Json data classes that a response body for a file, folder or room is read into.
' Each class also maps the error keys code, debugInfo, message and errorCode, so a single
' deserialization call accepts both a success body and an error body. The room class repeats most
' of the folder class's fields and has its own copy of the type enum.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON

    Public Class JSON_FolderMetadata

        ''' <summary>
        ''' NullValueHandling.Ignore skips a JSON null on read, so these fields keep their default
        ''' of 0 or Nothing instead of failing on an Integer.
        ''' </summary>
        <JsonProperty("code", NullValueHandling:=NullValueHandling.Ignore)> Public Property _STATUSCODE() As Integer
        <JsonProperty("debugInfo", NullValueHandling:=NullValueHandling.Ignore)> Public Property _ErrorMessage() As String
        <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)> Public Property _MESSAGE() As String
        ''' <summary>
        ''' Typed Object so that errorCode binds whether the body sends a number, a string or an
        ''' object.
        ''' </summary>
        <JsonProperty("errorCode", NullValueHandling:=NullValueHandling.Ignore)> Public Property _ERRORCODE() As Object
        ''' <summary>
        ''' JSON and the other fields without an attribute bind by their own names.
        ''' </summary>
        Public Property JSON() As JToken
        Public Property id As Integer
        ''' <summary>
        ''' The "type" key fills this enum: a text value must match a name such as folder, and a
        ''' number maps by position, so 2 becomes room.
        ''' </summary>
        <JsonProperty("type", NullValueHandling:=NullValueHandling.Ignore)> Public Property File_Folder As fileORfolder
        Public Property name As String
        Public Property parentId As Integer
        Public Property parentPath As String
        Public Property createdAt As System.DateTime
        Public Property createdBy As Createdby
        Public Property updatedAt As System.DateTime
        Public Property updatedBy As Updatedby
        ''' <summary>
        ''' Kept as String, so the size is not converted to a number on read.
        ''' </summary>
        Public Property size As String
        Public Property permissions As JSON_Permissions
        Public Property isEncrypted As Boolean
        Public Property encryptionInfo As Encryptioninfo
        <JsonProperty("cntChildren", NullValueHandling:=NullValueHandling.Ignore)> Public Property ChildrensCount As Integer
        Public Property cntDeletedVersions As Integer
        Public Property cntComments As Integer
        Public Property isFavorite As Boolean
        Public Property branchVersion As String
        Public Property Success As Boolean

        ''' <summary>
        ''' Members are numbered by their order, so file is 0 and room is 2; reordering them changes
        ''' how numeric values map.
        ''' </summary>
        Public Enum fileORfolder
            file
            folder
            room
        End Enum
    End Class

    ''' <summary>
    ''' Room counterpart of the folder class, without parentId, cntDeletedVersions and Success, but
    ''' with room-only fields such as classification and hasRecycleBin.
    ''' </summary>
    Public Class JSON_RoomMetadata

        <JsonProperty("code", NullValueHandling:=NullValueHandling.Ignore)> Public Property _STATUSCODE() As Integer
        <JsonProperty("debugInfo", NullValueHandling:=NullValueHandling.Ignore)> Public Property _ErrorMessage() As String
        <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)> Public Property _MESSAGE() As String
        <JsonProperty("errorCode", NullValueHandling:=NullValueHandling.Ignore)> Public Property _ERRORCODE() As Object
        Public Property JSON() As JToken
        Public Property id As Integer
        <JsonProperty("type", NullValueHandling:=NullValueHandling.Ignore)> Public Property File_Folder As fileORfolder
        Public Property name As String
        Public Property parentPath As String
        Public Property createdAt As System.DateTime
        Public Property createdBy As Createdby
        Public Property updatedAt As System.DateTime
        Public Property updatedBy As Updatedby
        Public Property size As String
        Public Property classification As Integer
        Public Property permissions As JSON_Permissions
        Public Property inheritPermissions As Boolean
        Public Property isEncrypted As Boolean
        Public Property encryptionInfo As Encryptioninfo
        <JsonProperty("cntChildren", NullValueHandling:=NullValueHandling.Ignore)> Public Property ChildrensCount As Integer
        Public Property cntComments As Integer
        Public Property hasActivitiesLog As Boolean
        Public Property isFavorite As Boolean
        Public Property branchVersion As String
        Public Property hasRecycleBin As Boolean

        ''' <summary>
        ''' A separate nested type from the folder class's enum, so a value of one can't be assigned
        ''' to the other without a conversion.
        ''' </summary>
        Public Enum fileORfolder
            file
            folder
            room
        End Enum
    End Class

End Namespace
