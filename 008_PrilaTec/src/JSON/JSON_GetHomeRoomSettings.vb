' Holds the server's reply to a home-room settings query, filled by Newtonsoft.Json: the same
' status and error fields as the other replies, plus the active flag, parent id, parent name and
' quota.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON
    Public Class JSON_GetHomeRoomSettings

        ''' <summary>
        ''' A null "code" is ignored on read, leaving 0.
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

        Public Property homeRoomsActive As Boolean
        Public Property homeRoomParentId As Integer
        Public Property homeRoomParentName As String
        ''' <summary>
        ''' Integer, so a quota too large for 32 bits fails to deserialize.
        ''' </summary>
        Public Property homeRoomQuota As Integer

    End Class
End Namespace
