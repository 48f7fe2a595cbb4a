Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

''' <summary>
''' The error part of every reply: the service lists its refusals under "errors"; ErrorMessage joins
''' their messages, or gives the reply's "error" text when it has no list.
''' </summary>
<Serializable>
Public Class PasteeeError
    <JsonProperty("errors", NullValueHandling:=NullValueHandling.Ignore)>
    Property errors As List(Of JSON.JSON_Error)
    <JsonProperty("status")>
    Property status As String
    <JsonProperty("error")>
    Property [error] As String
    <JsonIgnore>
    Property JSON As JToken

    <JsonIgnore>
    ReadOnly Property ErrorMessage As String
        Get
            If errors IsNot Nothing AndAlso errors.Count > 0 Then
                Return String.Join(Environment.NewLine, errors.Select(Function(e) e.message))
            End If
            Return [error]
        End Get
    End Property
End Class
