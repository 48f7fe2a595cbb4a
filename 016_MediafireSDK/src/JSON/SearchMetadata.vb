' Maps the JSON reply of a search. The wrapper holds a raw JToken and a typed response that
' carries status, error fields, counts and a list of hits. Each hit is a file or a folder in one
' class that has fields for both kinds. type decides which key and name fields apply, and ID and
' Name pick them so callers need not branch.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON
Public Class JSON_SearchRoot
    Public Property JSON As JToken
    Public Property response As JSON_SearchRoot_Response

    Public Sub New()
    End Sub
End Class

Public Class JSON_SearchRoot_Response
    <JsonProperty(PropertyName:="message",
                  NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ErrorMessage As String

    <JsonProperty(PropertyName:="error",
                  NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ErrorCode As Integer

    <JsonProperty(PropertyName:="result",
                  NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _Status As FMutilities.StatusJSONEnum

    Public Property search_version As String
    Public Property results_count As String

    ''' <summary>
    ''' If the reply's results value is null, Ignore leaves this list Nothing, so callers should
    ''' check it before iterating.
    ''' </summary>
    <JsonProperty(PropertyName:="results",
                  NullValueHandling:=NullValueHandling.Ignore)>
    Public Property SearchResultsList As List(Of JSON_FileFolderMetadata)


    Public Sub New()
    End Sub
End Class

Public Class JSON_FileFolderMetadata
    Public Property type As FMutilities.FileOrFolderEnum
    Public Property folderkey As String

    <JsonProperty(PropertyName:="name",
                  NullValueHandling:=NullValueHandling.Ignore)>
    Public Property foldername As String

    <JsonProperty(PropertyName:="parent_folderkey",
                  NullValueHandling:=NullValueHandling.Ignore)>
    Public Property ParentID As String

    <JsonProperty(PropertyName:="parent_name",
                  NullValueHandling:=NullValueHandling.Ignore)>
    Public Property ParentName As String

    Public Property revision As String
    Public Property privacy As FMutilities.PrivacyEnum
    Public Property total_folders As String
    Public Property total_files As String
    Public Property total_size As String
    Public Property relevancy As String

    <JsonProperty(PropertyName:="quickkey",
                  NullValueHandling:=NullValueHandling.Ignore)>
    Public Property filekey As String

    Public Property filename As String
    Public Property created As String
    Public Property hash As String
    Public Property size As String
    Public Property description As String
    Public Property password_protected As String
    Public Property mimetype As String
    Public Property filetype As FMutilities.FilesFilterEnum
    Public Property view As String
    Public Property edit As String
    Public Property flag As String
    ''' <summary>
    ''' As a non-nullable Date, this stays at Date.MinValue when the reply omits it.
    ''' </summary>
    Public Property created_utc As Date

    ''' <summary>
    ''' Returns filekey, filled from quickkey, when type is file, and folderkey for any other type
    ''' value. For example, a hit with type file and quickkey "q1" yields "q1".
    ''' </summary>
    Public ReadOnly Property ID As String
        Get
            Return If(type = FMutilities.FileOrFolderEnum.file, filekey, folderkey)
        End Get
    End Property

    ''' <summary>
    ''' Makes the same choice as ID: filename for files, and otherwise foldername, which is filled
    ''' from the reply's name key.
    ''' </summary>
    Public ReadOnly Property Name As String
        Get
            Return If(type = FMutilities.FileOrFolderEnum.file, filename, foldername)
        End Get
    End Property
    Public Sub New()
    End Sub
End Class
End Namespace
