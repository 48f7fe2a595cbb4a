' Receives one page of a room listing. The items array becomes RoomsList, range carries the paging
' values, and code, message, debugInfo and errorCode hold an error reply instead.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON
Public Class JSON_ListRooms

    <JsonProperty("code", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _STATUSCODE As Integer

    <JsonProperty("debugInfo", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ErrorMessage As String

    <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _MESSAGE As String

    <JsonProperty("errorCode", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ERRORCODE As Object

    Public Property JSON As JToken

    Public Property range As Range

    ''' <summary>
    ''' A missing or null items key leaves RoomsList as Nothing, so test it before iterating.
    ''' </summary>
    <JsonProperty("items", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property RoomsList As List(Of Room)

End Class

Public Class Range
    Public Property offset As Integer
    Public Property limit As Integer
    Public Property total As Integer
End Class
End Namespace
