Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSON
    Public Class JSON_Error
        Property field As String
        Property message As String
    End Class

    Public Class JSON_SubmitNewPaste
        Inherits Layout
        Property id As String
        Property link As String
        Property shareLocation As String
    End Class

    Public Class JSON_UserInfo
        Inherits Layout
        Property id As String
        Property username As String
    End Class

    Public Class JSON_ListPastes
        Inherits Layout
        Property total As Integer
        Property per_page As Integer
        Property current_page As Integer
        Property last_page As Integer
        Property data As List(Of JSON_Paste)
    End Class

    Public Class JSON_Paste
        Property id As String
        Property description As String
        Property views As Integer
        Property created_at As String
        Property sections As List(Of JSON_Section)
    End Class

    Public Class JSON_Section
        Property id As String
        Property syntax As String
        Property name As String
        Property contents As String
        Property size As Long
    End Class

    Public Class JSON_DeletePaste
        Inherits Layout
    End Class

    Public Class JSON_GetSyntaxesList
        Inherits Layout
        Property syntaxes As List(Of JSON_Syntax)
    End Class

    Public Class JSON_Syntax
        Property id As Integer
        Property [short] As String
        Property name As String
    End Class

    ''' <summary>
    ''' One paste as the service holds it; while a paste is being submitted, the share location
    ''' answers the secret, nonce, hashes and content entries that the last request must return.
    ''' </summary>
    Public Class JSON_GetPaste
        Inherits Layout
        Property paste As JSON_Paste
        Property Secret As String
        Property Nonce As String
        Property Hashes As List(Of String)
        Property Content As List(Of JSON_PasteContent)
    End Class

    Public Class JSON_PasteContent
        Property Type As String
    End Class
End Namespace
