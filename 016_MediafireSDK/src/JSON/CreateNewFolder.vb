' Maps the JSON reply for creating a folder onto typed objects through Json.NET. The outer class
' pairs a raw JToken with a typed response. The response class renames the reply's keys, such as
' folder_key and parent_folderkey, to readable properties. A copy-folder wrapper of the same shape
' sits alongside it.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON
Public Class JSON_CreateNewFolder
    Public Property JSON As JToken
    Public Property response As JSON_CreateNewFolder_Response
End Class

Public Class JSON_CreateNewFolder_Response
    ''' <summary>
    ''' With NullValueHandling.Ignore, a null value in the reply leaves the property at its default,
    ''' so _ErrorCode stays 0 and the strings stay Nothing.
    ''' </summary>
    <JsonProperty(PropertyName:="message",
                  NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ErrorMessage As String

    <JsonProperty(PropertyName:="error",
                  NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ErrorCode As Integer

    <JsonProperty(PropertyName:="result",
                  NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _Status As FMutilities.StatusJSONEnum

    Public Property privacy As FMutilities.PrivacyEnum

    <JsonProperty(PropertyName:="folder_key",
                  NullValueHandling:=NullValueHandling.Ignore)>
    Public Property FolderID As String

    <JsonProperty(PropertyName:="parent_folderkey",
                  NullValueHandling:=NullValueHandling.Ignore)>
    Public Property ParentID As String

    <JsonProperty(PropertyName:="name",
                  NullValueHandling:=NullValueHandling.Ignore)>
    Public Property FolderName As String

End Class


Public Class JSON_CopyFolder
    Public Property JSON As JToken
    Public Property response As JSON_CopyFolder_Response
End Class
End Namespace
