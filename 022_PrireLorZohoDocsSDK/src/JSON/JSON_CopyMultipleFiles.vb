' Model for a copy-multiple-files reply. The nested response, result and per-file detail classes
' mirror the JSON. The top class adds read-only Success and CopiedFilesList views that read
' straight through response.result.
Namespace PrireLor.ZohoDocsSDK.JSON

    Public Class JSON_CopyMultipleFiles
        Public Property JSON As Newtonsoft.Json.Linq.JToken
        Public ReadOnly Property Success As Boolean
            Get
                ' True only when ResultMessage equals the string from A.NT.J(409). Both views need
                ' response and result to be populated first.
                Return response.result.ResultMessage = A.NT.J(409)
            End Get
        End Property
        Public ReadOnly Property CopiedFilesList As List(Of cmf1_Documentdetail)
            Get
                Return response.result.DocumentDetail
            End Get
        End Property
        ''' <summary>
        ''' Ignore skips JSON nulls when reading and leaves out a Nothing response when writing.
        ''' </summary>
        <Newtonsoft.Json.JsonProperty(NullValueHandling:=Newtonsoft.Json.NullValueHandling.Ignore)>
        Public Property response As cmf1_Response
    End Class
    Public Class cmf1_Response
        Public Property result As cmf1_Result
    End Class
    Public Class cmf1_Result
        Public Property ResultMessage As String
        Public Property DocumentDetail As List(Of cmf1_Documentdetail)
    End Class
    Public Class cmf1_Documentdetail
        Public Property DOCID As String
        Public Property Name As String
        Public Property Created_time As String
        Public Property Created_by As String
        Public Property Customized As String
    End Class

End Namespace
