' Builds URL query strings and saves or restores a cookie container as a binary-serialized file.
' Writing serializes the container directly. Reading deserializes through a binder that accepts
' only a fixed set of framework type names and throws for any other, so an unexpected type ends as
' a caught exception and an empty container. Caught failures are shown in a message box rather
' than rethrown.
Namespace UpthereSDK
Public Class UTutilities

    ''' <summary>
    ''' Keys and values are URL-encoded and joined with "&amp;", with no leading "?"; for example
    ''' {"a":"1","b":"","c":"x y"} gives "a=1&amp;c=x+y".
    ''' </summary>
    Public Shared Function AsQueryString(parameters As Dictionary(Of String, String)) As String
        If Not parameters.Any() Then
            Return String.Empty
        End If

        Dim sb = New Text.StringBuilder(256)
        Dim prefix As String = String.Empty
        For Each param As KeyValuePair(Of String, String) In parameters.Where(Function(E) Not String.IsNullOrEmpty(E.Value))
            sb.AppendFormat("{0}{1}={2}", prefix, Net.WebUtility.UrlEncode(param.Key), Net.WebUtility.UrlEncode(param.Value.ToString()))
            ' The prefix is empty only for the first kept entry, so no separator leads the string.
            prefix = "&"
        Next
        Return sb.ToString()
    End Function


    'https://stackoverflow.com/questions/46414703/persist-cookies-in-c-sharp
    Public Shared Sub WriteCookiesToDisk(ByVal file As String, ByVal cookieJar As System.Net.CookieContainer)
        ' File.Create overwrites an existing file and sits outside the Try, so only serialization
        ' errors are caught here.
        Using stream As IO.Stream = IO.File.Create(file)
            Try
                Dim formatter = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
                formatter.Serialize(stream, cookieJar)
            Catch e As Exception
                Dim MS = MsgBox(e.Message)
            End Try
        End Using
    End Sub


    'https://stackoverflow.com/questions/46414703/persist-cookies-in-c-sharp
    Public Shared Function ReadCookiesFromDisk(ByVal file As String) As System.Net.CookieContainer
        Try
            Using stream As IO.Stream = IO.File.Open(file, IO.FileMode.Open)
                Dim formatter = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
                formatter.Binder = New CookieContainerBinder()
                Return DirectCast(formatter.Deserialize(stream), System.Net.CookieContainer)
            End Using
        Catch e As Exception
            MsgBox(e.Message)
            ' A missing file or a rejected type both end here, giving the caller a new empty
            ' container.
            Return New System.Net.CookieContainer()
        End Try
    End Function

    ' Only lets the types that make up a cookie container be read back from a cookie file.
    Private NotInheritable Class CookieContainerBinder
        Inherits System.Runtime.Serialization.SerializationBinder

        Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
            ' Only the simple assembly name before the first comma is compared, so version and key
            ' token are ignored.
            Dim asm As String = assemblyName.Split(","c)(0).Trim()
            Dim knownAssembly As Boolean = asm = "mscorlib" OrElse asm = "System"
            ' Names with a backtick or bracket, as generic type names carry, are rejected.
            Dim knownType As Boolean = Not typeName.Contains("`") AndAlso Not typeName.Contains("[") AndAlso
                (typeName.StartsWith("System.Net.", StringComparison.Ordinal) OrElse
                 typeName.StartsWith("System.Collections.", StringComparison.Ordinal) OrElse
                 typeName = "System.Uri" OrElse typeName = "System.DateTime" OrElse
                 typeName = "System.String" OrElse typeName = "System.Version")
            If knownAssembly AndAlso knownType Then
                ' Returning Nothing lets the formatter resolve the type named in the stream as
                ' usual.
                Return Nothing
            End If
            Throw New System.Runtime.Serialization.SerializationException("Unexpected type in cookie file: " & typeName)
        End Function
    End Class
End Class
End Namespace
