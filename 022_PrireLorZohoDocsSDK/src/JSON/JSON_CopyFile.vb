' Json.NET fills response from a copy-file reply. Success compares the result-level "message" with
' the string from A.NT.J(409). The other getters read fields of result.DocumentDetail. All of them
' assume response and result are non-null, and the file getters also need DocumentDetail present.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Namespace PrireLor.ZohoDocsSDK.JSON
Public Class JSON_CopyFile
    Public ReadOnly Property Success() As Boolean
        Get
            Return response.result.ResultMessage = A.NT.J(409)
        End Get
    End Property

    Public ReadOnly Property FileID() As String
        Get
            Return response.result.DocumentDetail.DOCID
        End Get
    End Property
    Public ReadOnly Property FileName() As String
        Get
            Return response.result.DocumentDetail.DOCNAME
        End Get
    End Property


    Public ReadOnly Property FileExtension() As String
        Get
            Return response.result.DocumentDetail.FILE_EXTN
        End Get
    End Property

    Public ReadOnly Property FileType() As String
        Get
            Return response.result.DocumentDetail.DOCTYPE
        End Get
    End Property

    Public Property JSON As JToken
    ''' <summary>
    ''' With NullValueHandling.Ignore, a JSON null for "response" is skipped rather than assigned,
    ''' so the property keeps its current value, Nothing on a new instance.
    ''' </summary>
    <JsonPropertyAttribute(NullValueHandling:=NullValueHandling.Ignore)>
    Public Property response As Cf_Response
End Class
Public Class Cf_Response
    Public Property result As Cf_Result
End Class
Public Class Cf_Result
    Public Property DocumentDetail As Cf_Documentdetail
    ''' <summary>
    ''' The attribute binds the JSON key "message" to a property with a different name, and skips
    ''' nulls so ResultMessage stays Nothing.
    ''' </summary>
    <JsonPropertyAttribute("message", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property ResultMessage As String
    Public Property docids As String
End Class

''' <summary>
''' Every field, including times and IS_TRASHED, is kept as a raw string, so callers must parse
''' values themselves.
''' </summary>
Public Class Cf_Documentdetail
    Public Property DOCID As String
    Public Property LAST_MODIFIEDBY As String
    Public Property CREATED_TIME As String
    Public Property AUTHOR_ID As String
    Public Property IS_TRASHED As String
    Public Property DOCNAME As String
    Public Property AUTHOR_NAME As String
    Public Property LAST_MODIFIEDTIME As String
    Public Property LAST_MODIFIEDTIME_IN_MILLISECONDS As String
    Public Property DOCTYPE As String
    Public Property SERVICE_TYPE As String
    Public Property FILE_EXTN As String
End Class


End Namespace
