Imports Newtonsoft.Json

Namespace JSON
''' <summary>
''' JSON response of copying a file 
''' </summary>
Public Class JSON_CopyFile
    ''' <summary>
    ''' Raw reply token kept next to the typed response.
    ''' </summary>
    Property JSON As Newtonsoft.Json.Linq.JToken
    Property response As JSON_CopyFile_Response
End Class

Public Class JSON_CopyFile_Response
    <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
    Property _ErrorMessage As String
    <JsonProperty("error", NullValueHandling:=NullValueHandling.Ignore)>
    Property _ErrorCode As Integer
    <JsonProperty("result", NullValueHandling:=NullValueHandling.Ignore)>
    Property _Status As FMutilities.StatusJSONEnum

    ''' <summary>
    ''' Would be sign if the folder was copied asyncrohnously, not returned in single visible folder
    ''' </summary>
    Property asynchronous As String

    ''' <summary>
    ''' Number of files skipped in copy
    ''' </summary>
    Property skipped_count As String
    ''' <summary>
    ''' Number of other errors in copying
    ''' </summary>
    Property other_count As String
    ''' <summary>
    ''' Sum of both counts, e.g. "2" skipped and "1" other give 3.
    ''' </summary>
    ReadOnly Property FilesFailedToCopy As Integer
        Get
            ' A missing count converts to 0; text that is not numeric throws InvalidCastException
            ' when this is read.
            Return CInt(skipped_count) + CInt(other_count)
        End Get
    End Property
End Class
End Namespace
