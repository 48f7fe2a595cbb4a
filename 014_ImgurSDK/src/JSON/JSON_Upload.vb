Imports Newtonsoft.Json.Linq

Namespace JSON
''' <summary>The reply of an image upload: data holds the image, or its error when success is False.</summary>
Public Class JSON_Upload
    Public Property JSON As JToken
    Public Property success As Boolean
    Public Property status As Integer
    Public Property data As JSON_ImageData
End Class

Public Class JSON_ImageData
    Public Property id As String
    Public Property title As String
    Public Property description As String
    Public Property type As String
    Public Property width As Integer
    Public Property height As Integer
    Public Property size As Long
    Public Property deletehash As String
    Public Property name As String
    Public Property link As String
    Public Property [error] As String
End Class
End Namespace
