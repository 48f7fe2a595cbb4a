Option Strict On
Option Explicit On
Option Infer On

Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq.JToken

Namespace JSON

#Region "Layout"

    ''' <summary>
    ''' Base of the reply classes. The status and error properties start as "UNSET", so a reply that
    ''' lacks either field keeps that marker instead of Nothing.
    ''' </summary>
    <Serializable()>
    Public Class JSON_GenericError : Inherits PasteeeError
        ''' <summary>
        ''' Success is only set TRUE when there is no error AND we receive something
        ''' WARNING: Not to be confused with "success" variables on JSON requests that aren't "ClassName.success" and are the response of a request
        ''' </summary>
        ''' <remarks></remarks>
        <JsonIgnore> Public success As Boolean = False

        <JsonProperty()>
        Shadows Property [status] As String = "UNSET" 'Internal Reps
        <JsonProperty()>
        Shadows Property [error] As String = "UNSET" 'Internal Reps

        ''' <summary>
        ''' Serializes this object with indentation. The success flag is left out because it is
        ''' marked JsonIgnore.
        ''' </summary>
        Overridable Overloads ReadOnly Property ToJson() As String
            Get
                Return JsonConvert.SerializeObject(Me, Formatting.Indented)
            End Get
        End Property
    End Class

    <Serializable>
    Public Class Layout : Inherits JSON_GenericError
        <JsonProperty("status")>
        Public Shadows status As String = "UNSET"

        <JsonProperty>
        Public requestTime As Double

        <JsonProperty("error")>
        Public Shadows [Error] As String = "UNSET"

        ''' <summary>
        ''' Holds the reply's own "success" field as text. It is separate from the Boolean success
        ''' flag, which the client sets from the HTTP status.
        ''' </summary>
        <JsonProperty("success")>
        Public SuccessfF As String = "UNSET"

        '"requestTime": 1510292607448

    End Class

#End Region

End Namespace
