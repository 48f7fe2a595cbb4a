' This file maps a copy reply in the same way as the copy-file classes, and Success uses the same
' A.NT.J(409) comparison. It also maps a second "message" key at the response level. TheError
' combines the response-level and result-level messages into one error text. All getters except
' TheError dereference response.result, and the file getters dereference DocumentDetail too, so
' those parts must be present.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Namespace PrireLor.ZohoDocsSDK.JSON
Public Class JSON_CopyFileFolder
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

    Public ReadOnly Property ResultMessage() As String
        Get
            Return response.result.ResultMessage
        End Get
    End Property

    Public ReadOnly Property TheError() As String
        Get
            ' The response-level message wins when it has text. When it is null or empty, the
            ' result-level message is used. For example, response "" and result "denied" gives
            ' "denied". If both are missing, the result is Nothing, as long as result exists.
            Return If(String.IsNullOrEmpty(response.Error), response.result.ResultMessage, response.Error)
        End Get
    End Property
    Public Property JSON As JToken
    <JsonPropertyAttribute(NullValueHandling:=NullValueHandling.Ignore)>
    Public Property response As CfF6_Response
End Class
Public Class CfF6_Response
    Public Property result As CfF6_Result
    ''' <summary>
    ''' The brackets escape the VB keyword Error. This "message" belongs to the outer object,
    ''' separate from the one inside result.
    ''' </summary>
    <JsonPropertyAttribute("message", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property [Error] As String
End Class
Public Class CfF6_Result
    Public Property DocumentDetail As CfF6_Documentdetail
    <JsonPropertyAttribute("message", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property ResultMessage As String
    Public Property docids As String
End Class

''' <summary>
''' This type has the same shape as Cf_Documentdetail but is a separate class, so changing one does
''' not change the other.
''' </summary>
Public Class CfF6_Documentdetail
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
