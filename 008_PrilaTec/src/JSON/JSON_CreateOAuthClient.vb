' Holds the reply to creating an OAuth client. The four status fields are mapped from the JSON
' keys code, debugInfo, message and errorCode, and the other fields hold the client's settings.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON
''' <summary>
''' Base for JSON communication
''' </summary>
Public Class JSON_CreateOAuthClient

    ''' <summary>
    ''' NullValueHandling.Ignore skips a JSON null on read, so the Integer keeps its default 0 when
    ''' code is null.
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
    ''' These settings carry no attribute and bind by property name, which Newtonsoft matches
    ''' case-insensitively.
    ''' </summary>
    Public Property clientId As String
    Public Property clientSecret As String
    Public Property clientName As String
    Public Property isStandard As Boolean
    Public Property isEnabled As Boolean
    Public Property grantTypes As String
    Public Property redirectUris As String
    Public Property accessTokenValidity As Integer
    Public Property refreshTokenValidity As Integer


End Class


End Namespace
