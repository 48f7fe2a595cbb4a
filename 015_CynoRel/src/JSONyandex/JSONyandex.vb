Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace JSONyandex

    ''' <summary>Sort keys of a folder listing, sent by name.</summary>
    Public Enum ListSort
        name
        path
        created
        modified
        size
    End Enum

    ''' <summary>The reply keys asked for with "fields", sent by name.</summary>
    Public Enum Fields
        name
        path
        type
        size
        _embedded
    End Enum

    ''' <summary>What every reply holds: its raw JSON and, on a refusal, the service's description.</summary>
    Public Interface IJSON_VARS
        Property JSON As JToken
        Property description As String
    End Interface

    ''' <summary>
    ''' A link the service answers (an operation, an upload or download address, a published
    ''' resource) or its error reply.
    ''' </summary>
    Public Class JSONLink
        Implements IJSON_VARS
        <JsonIgnore> Public Property Success As Boolean
        <JsonIgnore> Public Property JSON As JToken Implements IJSON_VARS.JSON
        Public Property description As String Implements IJSON_VARS.description
        Public Property message As String
        Public Property [error] As String
        Public Property href As String
        Public Property method As String
        Public Property templated As Boolean
        <JsonIgnore> Public Property JobID As String
        Public Property operation_id As String
    End Class

    ''' <summary>One file or folder; a folder lists its contents under _embedded.</summary>
    Public Class JSONFilesandFolders
        Implements IJSON_VARS
        <JsonIgnore> Public Property JSON As JToken Implements IJSON_VARS.JSON
        Public Property description As String Implements IJSON_VARS.description
        Public Property name As String
        Public Property path As String
        Public Property type As String
        Public Property size As Long
        Public Property mime_type As String
        Public Property media_type As String
        Public Property md5 As String
        Public Property created As String
        Public Property modified As String
        Public Property public_key As String
        Public Property public_url As String
        Public Property _embedded As JSON_Embedded
    End Class

    ''' <summary>All files of the disk, flat, one page.</summary>
    Public Class JSONAllFiles
        Implements IJSON_VARS
        <JsonIgnore> Public Property JSON As JToken Implements IJSON_VARS.JSON
        Public Property description As String Implements IJSON_VARS.description
        Public Property items As List(Of JSONFilesandFolders)
        Public Property limit As Integer
        Public Property offset As Integer
    End Class

    ''' <summary>A folder's page of contents; the disk's own figures come in the same shape.</summary>
    Public Class JSON_Embedded
        Implements IJSON_VARS
        <JsonIgnore> Public Property JSON As JToken Implements IJSON_VARS.JSON
        Public Property description As String Implements IJSON_VARS.description
        Public Property path As String
        Public Property sort As String
        Public Property limit As Integer
        Public Property offset As Integer
        Public Property total As Integer
        Public Property items As List(Of JSONFilesandFolders)
        Public Property total_space As Long
        Public Property used_space As Long
        Public Property trash_size As Long
    End Class

    Public Class JSONexchangingVerificationCodeForToken
        <JsonIgnore> Public Property JSON As JToken
        Public Property access_token As String
        Public Property refresh_token As String
        Public Property token_type As String
        Public Property expires_in As Long
    End Class

    Public Class JSON_CopyingMovingDeletingUrluploadingOperationStatus
        Implements IJSON_VARS
        <JsonIgnore> Public Property JSON As JToken Implements IJSON_VARS.JSON
        Public Property description As String Implements IJSON_VARS.description
        Public Property status As String
    End Class
End Namespace
