' The contract between the stand-in's core (Program.vb) and the one handler per service under Services/.
' A handler is any class here that implements IService and has a parameterless constructor: the core finds
' it by reflection, adds its Hosts to the TLS certificate and hands it every request for those hosts.
Public Interface IService
    ''' <summary>The host names this service answers, e.g. "is.gd".</summary>
    ReadOnly Property Hosts As String()
    ''' <summary>Computes the answer from the request; Nothing means "no such endpoint" (404 and a log line).</summary>
    Function Handle(req As StubRequest) As StubResponse
End Interface

Public Class StubFile
    Public Property FieldName As String
    Public Property FileName As String
    Public Property ContentType As String
    Public Property Data As Byte()
End Class

Public Class StubRequest
    Public Property Method As String
    Public Property Url As Uri
    Public Property Headers As New NameValueCollection(StringComparer.OrdinalIgnoreCase)
    Public Property Body As Byte() = {}
    ''' <summary>The query string's fields.</summary>
    Public Property Query As New NameValueCollection()
    ''' <summary>Fields of a urlencoded or multipart body.</summary>
    Public Property Form As New NameValueCollection()
    ''' <summary>Files of a multipart body.</summary>
    Public Property Files As New List(Of StubFile)

    Public ReadOnly Property Host As String
        Get
            Return Url.Host.ToLowerInvariant()
        End Get
    End Property

    Public ReadOnly Property Path As String
        Get
            Return Uri.UnescapeDataString(Url.AbsolutePath)
        End Get
    End Property

    Public ReadOnly Property BodyText As String
        Get
            Return Encoding.UTF8.GetString(Body)
        End Get
    End Property

    ''' <summary>The body read as JSON, or Nothing when it is not JSON.</summary>
    Public ReadOnly Property Json As JToken
        Get
            Try
                Return JToken.Parse(BodyText)
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
    End Property

    ''' <summary>A field from the query, the form or a JSON body, in that order.</summary>
    Public Function Field(name As String) As String
        Dim v = If(Query(name), Form(name))
        If v Is Nothing Then
            Dim j = TryCast(Json, JObject)
            If j IsNot Nothing AndAlso j(name) IsNot Nothing Then v = j(name).ToString()
        End If
        Return v
    End Function

    ''' <summary>The bearer or other token of the Authorization header, or the named header.</summary>
    Public Function Token(Optional header As String = "Authorization") As String
        Dim v = Headers(header)
        If v Is Nothing Then Return Nothing
        Dim sp = v.IndexOf(" "c)
        Return If(header.Equals("Authorization", StringComparison.OrdinalIgnoreCase) AndAlso sp > 0, v.Substring(sp + 1), v)
    End Function
End Class

Public Class StubResponse
    Public Property Status As Integer = 200
    Public Property ContentType As String = "text/plain; charset=utf-8"
    Public Property Body As Byte() = {}
    Public Property Headers As New NameValueCollection()

    Public Shared Function Json(value As Object, Optional status As Integer = 200) As StubResponse
        Dim text = If(TypeOf value Is JToken, DirectCast(value, JToken).ToString(Newtonsoft.Json.Formatting.None), Newtonsoft.Json.JsonConvert.SerializeObject(value))
        Return New StubResponse With {.Status = status, .ContentType = "application/json; charset=utf-8", .Body = Encoding.UTF8.GetBytes(text)}
    End Function

    Public Shared Function Text(value As String, Optional contentType As String = "text/plain; charset=utf-8", Optional status As Integer = 200) As StubResponse
        Return New StubResponse With {.Status = status, .ContentType = contentType, .Body = Encoding.UTF8.GetBytes(value)}
    End Function

    Public Shared Function Bytes(data As Byte(), Optional contentType As String = "application/octet-stream") As StubResponse
        Return New StubResponse With {.ContentType = contentType, .Body = data}
    End Function

    Public Shared Function Redirect(location As String, Optional status As Integer = 301) As StubResponse
        Dim r = Text("Moved: " & location, status:=status)
        r.Headers("Location") = location
        Return r
    End Function

    Public Shared Function Status_(status As Integer, Optional message As String = "") As StubResponse
        Return Text(message, status:=status)
    End Function
End Class
