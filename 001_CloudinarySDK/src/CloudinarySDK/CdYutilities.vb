Imports System.Security.Cryptography
Imports System.Text

Namespace CloudinarySDK
    Public Class CdYutilities

        ''' <summary>
        ''' The member names are the path values the service expects; auto lets the service pick
        ''' the kind of an upload from its content.
        ''' </summary>
        Public Enum ResourceTypeEnum
            image
            video
            raw
            auto
        End Enum

        ''' <summary>
        ''' Delivery type of a resource; all leaves the type out of a listing.
        ''' </summary>
        Public Enum TypeEnum
            all
            upload
            [private]
            authenticated
            fetch
        End Enum

        Public Enum OrderEnum
            asc
            desc
        End Enum

        Public Enum AccessModeEnum
            [public]
            authenticated
        End Enum

        ''' <summary>
        ''' Builds "k=v&amp;k2=v2" from the pairs; a key may stand more than once (public_ids[]).
        ''' Pairs whose value is Nothing or empty are left out, key included.
        ''' </summary>
        Public Shared Function AsQueryString(parameters As IEnumerable(Of KeyValuePair(Of String, String))) As String
            If Not parameters.Any() Then
                Return String.Empty
            End If

            Dim sb = New StringBuilder(256)
            Dim prefix As String = String.Empty
            For Each param As KeyValuePair(Of String, String) In parameters.Where(Function(E) Not String.IsNullOrEmpty(E.Value))
                sb.AppendFormat("{0}{1}={2}", prefix, Uri.EscapeDataString(param.Key), Uri.EscapeDataString(param.Value))
                prefix = "&"
            Next
            Return sb.ToString()
        End Function

        ''' <summary>
        ''' Signature of a signed call: the non-empty parameters sorted by name as "k=v" joined with
        ''' "&amp;", the API secret appended, SHA-1 in lower-case hex. file, api_key, resource_type
        ''' and cloud_name are never signed; an array is signed as its values joined with ",".
        ''' </summary>
        Public Shared Function SignParameters(parameters As IDictionary(Of String, String), apiSecret As String) As String
            Dim excluded = {"file", "api_key", "resource_type", "cloud_name", "signature"}
            Dim toSign = String.Join("&", parameters.Where(Function(p) Not String.IsNullOrEmpty(p.Value) AndAlso Not excluded.Contains(p.Key)) _
                                                  .OrderBy(Function(p) p.Key, StringComparer.Ordinal) _
                                                  .Select(Function(p) p.Key & "=" & p.Value))
            Using sha As SHA1 = SHA1.Create()
                Dim hash = sha.ComputeHash(Encoding.UTF8.GetBytes(toSign & apiSecret))
                Return String.Concat(hash.Select(Function(b) b.ToString("x2")))
            End Using
        End Function

        ''' <summary>
        ''' Seconds since 1970-01-01 UTC, the timestamp a signed call carries.
        ''' </summary>
        Public Shared Function UnixTimestamp() As String
            Return CLng((DateTime.UtcNow - New DateTime(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc)).TotalSeconds).ToString()
        End Function

    End Class
End Namespace
