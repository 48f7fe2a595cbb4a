' Holds a favourites list reply: the status fields in the Debug region, then a range and the
' favourite entries as JSON_FileFolderMetadata items.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON
''' <summary>
''' Base for JSON communication
''' </summary>
Public Class JSON_ListFavorite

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
    ''' <summary>
    ''' Stays Nothing when the reply has no items key, since no list is created here.
    ''' </summary>
    Public Property items As List(Of JSON_FileFolderMetadata)

End Class
End Namespace
