' Holds the server's reply to a create-folder call, filled by Newtonsoft.Json deserialization:
' status and error fields sit beside the created node's metadata. The metadata covers its id,
' type, parent, creator, permissions, encryption and child counts.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON

    Public Class JSON_CreateNewFolder

        ''' <summary>
        ''' With NullValueHandling.Ignore, a JSON null for "code" is skipped on read, so this
        ''' Integer keeps 0 instead of failing to convert.
        ''' </summary>
        <JsonProperty("code", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _STATUSCODE As Integer


        <JsonProperty("debugInfo", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _ErrorMessage As String
        <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _MESSAGE As String

        ''' <summary>
        ''' Typed Object, so "errorCode" is taken as whatever JSON value arrives, number or string.
        ''' </summary>
        <JsonProperty("errorCode", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _ERRORCODE As Object

        Public Property JSON As JToken

        ''' <summary>
        ''' Created is 0, so Status reads Created unless a value is assigned.
        ''' </summary>
        Public Enum StatusEnum
            Created = 0
            AlreadyExists = 1

        End Enum
        Public Property id As Integer
        ''' <summary>
        ''' The "type" value binds as an integer or a case-insensitive name; if it is absent,
        ''' File_Folder stays file (0).
        ''' </summary>
        Public Enum fileORfolder
            file = 0
            folder = 1
            room = 2
        End Enum
        <JsonProperty("type", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property File_Folder As fileORfolder
        Public Property name As String
        Public Property parentId As Integer
        Public Property parentPath As String
        ''' <summary>
        ''' No Ignore attribute here, so a null createdAt would make deserialization of this
        ''' non-nullable DateTime throw.
        ''' </summary>
        Public Property createdAt As DateTime
        Public Property createdBy As Createdby
        Public Property updatedAt As DateTime
        Public Property updatedBy As Updatedby
        Public Property size As String
        Public Property permissions As JSON_Permissions
        Public Property isEncrypted As Boolean
        Public Property encryptionInfo As Encryptioninfo
        ''' <summary>
        ''' "cntChildren" binds to ChildrensCount; a null leaves it at 0.
        ''' </summary>
        <JsonProperty("cntChildren", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property ChildrensCount As Integer
        Public Property cntDeletedVersions As Integer
        Public Property cntComments As Integer
        Public Property isFavorite As Boolean
        Public Property branchVersion As String
        Public Property Status As StatusEnum
        Public Property Success As Boolean
    End Class

End Namespace
