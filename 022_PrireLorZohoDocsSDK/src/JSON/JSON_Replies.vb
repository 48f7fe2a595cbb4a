Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace PrireLor.ZohoDocsSDK.JSON

    ''' <summary>
    ''' What every reply of the docs API holds: {"response":{"uri":...,"result":{...}}} on success,
    ''' {"response":{"uri":...,"message":...}} on failure.
    ''' </summary>
    Public MustInherit Class ZhO_Reply
        Public Property JSON As JToken
        <JsonPropertyAttribute(NullValueHandling:=NullValueHandling.Ignore)>
        Public Property response As ZhO_Response

        ''' <summary>The failure message, or Nothing.</summary>
        Public ReadOnly Property TheError() As String
            Get
                Return response?.Error
            End Get
        End Property

        ''' <summary>The result's message, or the failure message.</summary>
        Public ReadOnly Property ResultMessage() As String
            Get
                Return If(response?.result?.ResultMessage, response?.Error)
            End Get
        End Property
    End Class

    Public Class ZhO_Response
        Public Property uri As String
        Public Property result As ZhO_Result
        <JsonPropertyAttribute("message", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property [Error] As String

        <JsonIgnore>
        Public ReadOnly Property message As String
            Get
                Return [Error]
            End Get
        End Property
    End Class

    Public Class ZhO_Result
        Public Property DocumentDetail As Documentdetail
        <JsonPropertyAttribute("message", NullValueHandling:=NullValueHandling.Ignore)>
        Public Property ResultMessage As String
        Public Property docids As String
        Public Property folderid As String
        Public Property FOLDER_NAME As String
        Public Property permaLink As String
        Public Property shareduserlist As String
        Public Property tags As List(Of AFT5_TheTagDetail_s)
        Public Property revisions As List(Of ZhO_Revision)
    End Class

    Public Class ZhO_Revision
        Public Property REVISION_ID As String
        Public Property VERSION As String
        Public Property MODIFIED_TIME As String
        Public Property SIZE As Long
    End Class

    ''' <summary>
    ''' A failing reply as Sharing.vb and Tags.vb read it.
    ''' </summary>
    Public Class JSON_Detail_Errors
        Public Property [error] As String
        Public Property error_description As String
    End Class

    ''' <summary>
    ''' A failing reply of the authtoken call: {"response":{"error":{"code":...,"detail":...}}}.
    ''' </summary>
    Public Class JSON_ERROR
        Public Property response As JSON_ERROR_Response
    End Class

    Public Class JSON_ERROR_Response
        Public Property uri As String
        Public Property [error] As JSON_ERROR_Detail
    End Class

    Public Class JSON_ERROR_Detail
        Public Property code As String
        Public Property detail As String
    End Class

    ''' <summary>
    ''' The details a public link's page carries.
    ''' </summary>
    Public Class JSON_ListPublicLink
        Public Property JSON As JToken
        Public Property FileInfo As JSON_PublicLinkFileInfo
    End Class

    Public Class JSON_PublicLinkFileInfo
        Public Property Download_Url As String
        Public Property File_Name As String
    End Class

    Public Class JSON_CreateNewFolder
        Inherits ZhO_Reply
    End Class

    Public Class JSON_DeleteFile
        Inherits ZhO_Reply
    End Class

    Public Class JSON_DeleteFolder
        Inherits ZhO_Reply
    End Class

    Public Class JSON_FileRevisionDetails
        Inherits ZhO_Reply
    End Class

    Public Class JSON_ListTags
        Inherits ZhO_Reply
    End Class

    Public Class JSON_MoveFile
        Inherits ZhO_Reply
    End Class

    Public Class JSON_MoveFolder
        Inherits ZhO_Reply
    End Class

    Public Class JSON_MoveMultipleFiles
        Inherits ZhO_Reply
    End Class

    Public Class JSON_PublicFileFolder
        Inherits ZhO_Reply
    End Class

    Public Class JSON_RemoveFileTag
        Inherits ZhO_Reply
    End Class

    Public Class JSON_RenameFile
        Inherits ZhO_Reply
    End Class

    Public Class JSON_RenameFolder
        Inherits ZhO_Reply
    End Class

    Public Class JSON_ShareFiles
        Inherits ZhO_Reply
    End Class

    Public Class JSON_ShareFolders
        Inherits ZhO_Reply
    End Class

    Public Class JSON_SharedDetails
        Inherits ZhO_Reply
    End Class

    Public Class JSON_TrashFile
        Inherits ZhO_Reply
    End Class

    Public Class JSON_TrashFolder
        Inherits ZhO_Reply
    End Class

    Public Class JSON_UnShareFile
        Inherits ZhO_Reply
    End Class

    Public Class JSON_UnShareFolder
        Inherits ZhO_Reply
    End Class

    Public Class JSON_UploadLocal
        Inherits ZhO_Reply
    End Class

    Public Class JSON_error_
        Inherits ZhO_Reply
    End Class

End Namespace
