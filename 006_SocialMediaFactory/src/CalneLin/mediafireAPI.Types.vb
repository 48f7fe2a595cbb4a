Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace CalneLin
    ''' <summary>
    ''' The arguments, reply and helpers that mediafireAPI's folder listing uses.
    ''' </summary>
    Partial Public Class mediafireAPI

        Public Enum Get_Type
            folders
            files
        End Enum

        Public Enum FilesFilter
            [public]
            [private]
            image
            video
            audio
            document
            spreadsheet
            presentation
            archive
            data
            development
            application
        End Enum

        Public Enum FilesOrderBy
            name
            created
            size
            downloads
        End Enum

        Public Enum FoldersFilter
            [public]
            [private]
        End Enum

        Public Enum FoldersOrderBy
            name
            created
        End Enum

        ''' <summary>
        ''' "?" and the URL-encoded pairs with a value, as 016's MediafireSDK builds its queries.
        ''' </summary>
        Private Shared Function AsQueryString(parameters As Dictionary(Of String, String)) As String
            Return MediafireSDK.FMutilities.AsQueryString(parameters)
        End Function
    End Class

    Public Module ExceptionCls
        Public Function CreateException(errorMesage As String, errorCode As String) As Exception
            Return MediafireSDK.ExceptionCls.CreateException(errorMesage, errorCode)
        End Function
    End Module

    Namespace JSON
        Public Class JSON_ListFolder
            <JsonIgnore> Public Property JSON As JToken
            Public Property response As JSON_ListFolder_Response
        End Class

        Public Class JSON_ListFolder_Response
            <JsonProperty("message")> Public Property ErrorMessage As String
            <JsonProperty("error")> Public Property ErrorCode As Integer
            Public Property result As String
            Public Property folder_content As JToken
        End Class
    End Namespace
End Namespace
