' Holds a parsed direct-link response and builds Upthere URLs from it. All three URL properties
' read only the first entry of doc_branches together with view_id, so doc_branches must hold at
' least one entry before any of them is read.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace UpthereSDK.JSON
Public Class JSON_CreateDirectLink
    <JsonProperty("error", NullValueHandling:=NullValueHandling.Ignore)>
    Public Property _ErrorMessage As String 'error

    Public Property JSON As JToken

    Public Property _directid As String
    Public Property Width As String
    Public Property Height As String


    Public Property view_id As String
    Public Property doc_branches As List(Of Doc_Branches)


    Public ReadOnly Property Url() As String
        Get
            ' Throws if doc_branches is Nothing or empty, and any later branches are ignored.
            Return "https://files.upthere.io/files/v1/views/" & view_id & "/branches/" & doc_branches.Item(0).doc_id
        End Get
    End Property

    Public ReadOnly Property ImageHotLink() As String
        Get

            ' Height fills ret_h and Width fills ret_w, matching placeholders {4} and {5}.
            Return String.Format("https://upthere.io/viewimage?doc={0}&direct={1}&view={2}&branch={3}&ret_h={4}&ret_w={5}",
                doc_branches.Item(0).doc_id, _directid, view_id, doc_branches.Item(0).branch_id, Height, Width)

        End Get
    End Property


    Public ReadOnly Property FileHotLink() As String
        Get

            Return String.Format("https://upthere.io/download?doc={0}&direct={1}&view={2}&branch={3}",
                doc_branches.Item(0).doc_id, _directid, view_id, doc_branches.Item(0).branch_id)
        End Get
    End Property


End Class

Public Class Doc_Branches
    Public Property doc_id As String
    Public Property branch_id As String
End Class
End Namespace
