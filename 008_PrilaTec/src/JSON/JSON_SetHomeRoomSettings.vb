' Holds the server's reply after saving home-room settings, filled by Newtonsoft.Json. Its fields
' match the settings-query reply, so a caller can read the stored values back.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON
    Public Class JSON_SetHomeRoomSettings
        ''' <summary>
        ''' A null "code" is skipped on read, so _STATUSCODE stays 0.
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
        ''' Integer, so a quota beyond 32 bits fails to deserialize.
        ''' </summary>
        Public Property homeRoomQuota As Integer

    End Class
End Namespace
