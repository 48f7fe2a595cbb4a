Imports Newtonsoft.Json.Linq

Namespace JSON
''' <summary>
''' Shape of the PUT reply. JSON is assigned after deserialization and overwrites any same-named key
''' from the reply.
''' </summary>
Public Class JSON_ReplacePage
    ''' <summary>
    ''' The Whole Api Query In JSON Format
    ''' </summary>
    ''' <value></value>
    Public Property JSON As JToken
    ''' <summary>
    ''' Show the status... It Returns true Or false
    ''' </summary>
    ''' <value></value>
    Public Property status As String
    ''' <summary>
    ''' It Return only a text that Means I Successfully did the Query Or Not
    ''' </summary>
    ''' <value></value>
    Public Property message As String
    ''' <summary>
    ''' If There Is An Error So The error text it will be Showed here
    ''' </summary>
    ''' <value></value>
    Public Property error_msg As String
    ''' <summary>
    ''' If There Is An Error So The error Full text it will be Showed here
    ''' </summary>
    ''' <value></value>
    Public Property error_type As String
End Class
End Namespace
