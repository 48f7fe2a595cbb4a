' Data classes that Newtonsoft.Json fills from JSON responses about a share and about the parent
' chain of a node. Each response class also holds status, message and error fields taken from the
' "code", "debugInfo", "message" and "errorCode" keys, so one type can take either a success body
' or an error body. FullPath turns the parent list into a path string.
Imports Newtonsoft.Json
Imports System.IO
Imports System.Net.Http
Imports System.Net.Http.Formatting
Imports Newtonsoft.Json.Linq

Namespace JSON
    Public Class JSON_SharesItem
        ''' <summary>
        ''' Explicit JSON nulls on these keys are skipped, so the properties keep their defaults, 0
        ''' or Nothing, instead of failing on a null Integer.
        ''' </summary>
        <JsonProperty("code", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _STATUSCODE As Integer
        <JsonProperty("debugInfo", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _ErrorMessage As String
        <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _MESSAGE As String
        <JsonProperty("errorCode", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _ERRORCODE As Object

        Public Property JSON As JToken

        ''' <summary>
        ''' The response's "id" is the share's own ID, while "nodeId" goes into ID, the ID of the
        ''' shared node.
        ''' </summary>
        <JsonProperty("id")>
        Public Property ShareID As Integer
        Public Property name As String
        <JsonProperty("nodeId")>
        Public Property ID As Integer
        Public Property accessKey As String
        Public Property notifyCreator As Boolean
        Public Property cntDownloads As Integer
        Public Property createdAt As Date
        Public Property createdBy As Createdby
        Public Property classification As Integer
        Public Property showCreatorName As Boolean
        Public Property showCreatorUsername As Boolean
        <JsonProperty("isProtected")>
        Public Property isPasswordProtected As Boolean
        Public Property recipients As String
        Public Property nodePath As String
        Public Property isEncrypted As Boolean
        Public Property expireAt As Date
        Public Property smsRecipients As String

        Public ReadOnly Property ShareUrl As String
            Get
                ' Gives only a hash fragment with no host: an accessKey of abc yields
                ' #/public/share/abc.
                Return String.Format("#/public/share/{0}", accessKey)
            End Get
        End Property
    End Class

    Public Class JSON_GetParents
        <JsonProperty("code", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _STATUSCODE As Integer
        <JsonProperty("debugInfo", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _ErrorMessage As String
        <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _MESSAGE As String
        <JsonProperty("errorCode", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property _ERRORCODE As Object

        Public Property JSON As JToken

        Public Property items As List(Of JSON_ParentItem)

        Public ReadOnly Property FullPath As String
            Get
                ' Items must be set first. Names a, b, c in list order give a/b/c, with no leading
                ' slash.
                Return String.Join("/", items.Select(Function(jpi) jpi.name))
            End Get
        End Property
    End Class

    Public Class JSON_ParentItem
        Public Property id As Integer
        Public Property name As String

        ''' <summary>
        ''' The "type" key maps onto these members by number or by name.
        ''' </summary>
        Public Enum fileORfolder
            file = 0
            folder = 1
            room = 2
        End Enum
        <JsonProperty("type", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property File_Folder As fileORfolder

        Public Property parentId As Integer
    End Class


End Namespace
