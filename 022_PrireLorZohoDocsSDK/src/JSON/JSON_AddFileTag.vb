' Json.NET deserializes a tag-operation response into these nested classes, and the read-only
' properties reach into response.result.TagDetails for the caller. Each getter goes through
' response, so response (and result and TagDetails for most getters) must be filled before any
' property is read, or a NullReferenceException follows. The tag fields arrive as strings: one is
' comma-separated and one is JSON array text.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace PrireLor.ZohoDocsSDK.JSON
Public Class JSON_AddFileTag
    Public ReadOnly Property Success() As Boolean
        Get
            ' Success holds only when the tag message equals the string from A.NT.J(349), compared
            ' case-sensitively.
            Return response.result.TagDetails.message = A.NT.J(349)
        End Get
    End Property
    Public ReadOnly Property TheError() As String
        Get
            Return response.message
        End Get
    End Property
    Public ReadOnly Property TaggedFileID() As String
        Get
            ' Replace removes every occurrence of the A.NT.J(394) string anywhere in the ID text,
            ' not only at the ends.
            Return response.result.TagDetails.taggedDocIds.Replace(A.NT.J(394), "")
        End Get
    End Property
    Public ReadOnly Property TheTagsList() As List(Of String)
        Get
            ' Empty entries are dropped, and Distinct keeps the first occurrence of each, so
            ' "a,,b,a" gives ["a","b"]. Entries are not trimmed, so " b" and "b" both stay.
            Return response.result.TagDetails.tags.Split(","c).ToList.Where(Function(ByVal Item As String) Not String.IsNullOrEmpty(Item.ToString)).Distinct.ToList
        End Get
    End Property
    Public ReadOnly Property TheTagsDetailsList() As List(Of AFT5_TheTagDetail_s)
        Get
            ' tagDetails holds JSON text, so it is parsed a second time on each read, and every
            ' call builds a new list.
            Return JsonConvert.DeserializeObject(Of List(Of AFT5_TheTagDetail_s))(response.result.TagDetails.tagDetails)
        End Get
    End Property
    Public Property JSON As JToken
    Public Property response As AFT5_Response
End Class
Public Class AFT5_Response
    Public Property result As AFT5_Result
    Public Property uri As String
    Public Property message As String
End Class
Public Class AFT5_Result
    Public Property TagDetails As AFT5_Tagdetails
End Class

Public Class AFT5_Tagdetails
    Public Property tagDetails As String
    Public Property taggedDocIds As String
    Public Property message As String
    Public Property tags As String
End Class

Public Class AFT5_TheTagDetail_s
    Public Property tagId As Int64
    Public Property tagName As String
End Class
End Namespace
