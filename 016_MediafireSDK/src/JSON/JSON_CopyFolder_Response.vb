Imports Newtonsoft.Json

Namespace JSON
''' <summary>
''' JSON response of copying a folder 
''' </summary>
Public Class JSON_CopyFolder_Response
    ''' <summary>
    ''' A null message is skipped, so _ErrorMessage stays Nothing rather than becoming an empty
    ''' string.
    ''' </summary>
    <JsonProperty("message", NullValueHandling:=NullValueHandling.Ignore)>
    Property _ErrorMessage As String
    ''' <summary>
    ''' A null or absent error leaves _ErrorCode at 0, so 0 alone cannot tell a missing code from a
    ''' code of 0.
    ''' </summary>
    <JsonProperty("error", NullValueHandling:=NullValueHandling.Ignore)>
    Property _ErrorCode As Integer
    <JsonProperty("result", NullValueHandling:=NullValueHandling.Ignore)>
    Property _Status As FMutilities.StatusJSONEnum
    ''' <summary>
    ''' Would be sign if the folder was copied asyncrohnously, not returned in single visible folder
    ''' </summary>
    Property asynchronous As String

    ''' <summary>
    ''' The ID of the new folder after copying, 
    ''' Useful if you need to know where your copy went or if you need to make any changes to it
    ''' </summary>
    <JsonProperty("new_folderkey", NullValueHandling:=NullValueHandling.Ignore)>
    Property NewFolderID As String
End Class
End Namespace
