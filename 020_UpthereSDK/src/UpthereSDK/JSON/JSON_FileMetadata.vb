Namespace UpthereSDK.JSON
''' <summary>
''' The "md" part of an upload reply.
''' </summary>
Public Class JSON_FileMetadata
    Public Property name As String
    Public Property path As String
    Public Property size As Long
    Public Property mime_type As String
    Public Property create_time As String
End Class
End Namespace
