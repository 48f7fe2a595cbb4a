' Holds a reply that lists trashed files and folders: the status fields, a range and TrashedItem
' entries. TrashedItemsCount reports how many entries arrived. Each TrashedItem carries the
' entry's parent, name, type, version count and first and last deletion times.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON
''' <summary>
''' Base for JSON communication
''' </summary>
Public Class JSON_ListTrashedFilesFolders

#Region "Debug"

    <JsonProperty("code", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _STATUSCODE As Integer

    <JsonProperty("debugInfo", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ErrorMessage As String

    <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _MESSAGE As String

    <JsonProperty("errorCode", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ERRORCODE As Object

    Public Property JSON As JToken

#End Region

    Public Property range As Range
    Public Property items As List(Of TrashedItem)

    ''' <summary>
    ''' Reads items.Count directly, so items must be set first; when items is Nothing the call
    ''' throws a NullReferenceException.
    ''' </summary>
    Public ReadOnly Property TrashedItemsCount() As Integer
        Get
            Return items.Count
        End Get
    End Property

End Class

Public Class TrashedItem
    Public Property parentId As Integer
    Public Property parentPath As String
    Public Property name As String
    Public Property type As String
    Public Property cntVersions As Integer
    ''' <summary>
    ''' Newtonsoft parses the JSON date strings into these Date values.
    ''' </summary>
    Public Property firstDeletedAt As Date
    Public Property lastDeletedAt As Date
    Public Property lastDeletedNodeId As Integer
End Class
End Namespace
