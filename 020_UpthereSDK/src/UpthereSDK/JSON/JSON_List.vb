Imports Newtonsoft.Json.Linq

Namespace UpthereSDK.JSON
''' <summary>
''' One file or folder of a listing or a search.
''' </summary>
Public Class JSON_List
    Public Property doc_id As String
    Public Property branch_id As String
    Public Property view_id As String
    Public Property name As String
    Public Property path As String
    ''' <summary>
    ''' "file" or "dir".
    ''' </summary>
    Public Property type As String
    Public Property size As Long
    Public Property mime_type As String
    Public Property create_time As String
    ''' <summary>
    ''' The URL to pass to Thumbnail; empty for objects without a preview.
    ''' </summary>
    Public Property preview_url As String
End Class
End Namespace
