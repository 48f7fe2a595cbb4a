Imports PrilaTec.JSON

''' <summary>
''' The connection of a DClient: the service's base address (APIbase, e.g. https://host/api/v4/) and the
''' X-Sds-Auth-Token. DClient.APIbase and DClient.authToken read and write these same values.
''' </summary>
Public Class ClientSettings

    Private _APIbase As String

    Friend Property Owner As DClient

    Public Property authToken As String

    ''' <summary>The base address; the client's paths are relative to it, so it always ends with "/".</summary>
    Public Property APIbase As String
        Get
            Return _APIbase
        End Get
        Set(value As String)
            _APIbase = If(String.IsNullOrEmpty(value) OrElse value.EndsWith("/"), value, value & "/")
        End Set
    End Property

    Public Async Function DeleteFile(File As JSON_DeleteFile) As Task(Of JSON_DeleteFile)
        Return Await Owner.SendDeleteRequest(New List(Of String) From {CStr(File.id)})
    End Function

    Public Async Function DeleteFile(File As String) As Task(Of JSON_DeleteFile)
        Return Await Owner.SendDeleteRequest(New List(Of String) From {File})
    End Function

    Public Async Function DeleteMultipleFiles(Files As JSON_DeleteMultipleFiles) As Task(Of JSON_DeleteFile)
        Return Await Owner.SendDeleteRequest(Files.nodeIds)
    End Function

    Public Async Function DeleteMultipleFiles(FileIDs As List(Of String)) As Task(Of JSON_DeleteFile)
        Return Await Owner.SendDeleteRequest(FileIDs)
    End Function

End Class
