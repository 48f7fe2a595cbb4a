' Plain data holder for one document's metadata. Every field is kept as the raw string, so callers
' must parse the dates, the trashed flag and the millisecond timestamp themselves.
Namespace PrireLor.ZohoDocsSDK

    Public Class Documentdetail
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
