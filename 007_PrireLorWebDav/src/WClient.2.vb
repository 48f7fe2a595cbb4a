' Performs WebDAV operations on a server as shared async methods of WClient: COPY and MOVE (each
' with an optional rename), PROPFIND listing, DELETE, MKCOL, and rename via MOVE. Each method
' builds one HttpWebRequest for a URI the caller supplies and adds a Basic Authorization header
' from the shared authToken. It then awaits a single response and turns the status code into a
' result object, a Boolean or an exception from ExceptionCls. Before every request the
' process-wide ServicePointManager settings are assigned again, so each call also affects other
' HTTP traffic in the process. PROPFIND also writes the shared BasePath and reads Server, User and
' Pass to build the paths stored on each listed item.
Option Explicit On
Imports System.IO
Imports System.Net
Imports System.Xml.Serialization
Imports PrireLor.WebDav.PrireLor.WebDav.TheXMLclass
Imports PrireLor.WebDav.JSON

Partial Public Class WClient
    Implements IClient

#Region "SHARED: COPY (File / Directory)"

    ''' <summary>
    ''' Copies the resource at UriFile to the full target URI UriDest and returns a JSONCopyMove
    ''' whose StatusBOOL is True only for 201 and 204. COPY_RENAME, MOVE and MOVE_RENAME repeat the
    ''' same request setup and status mapping, so a change to one usually needs the same change in
    ''' the other three.
    ''' </summary>
    Shared Async Function COPY(UriFile As String, UriDest As String, Overwrite As Boolean) As Task(Of JSON.JSONCopyMove)
        ' ServicePointManager properties are static and apply to every later request in the
        ' process. Assigning SecurityProtocol replaces the allowed protocol set with TLS 1.2 alone
        ' rather than adding TLS 1.2 to it.
        ServicePointManager.Expect100Continue = True
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Dim requestSrc As HttpWebRequest = Nothing
        requestSrc = DirectCast(WebRequest.Create(UriFile), HttpWebRequest)
        requestSrc.PreAuthenticate = True
        requestSrc.UserAgent = "CalmeMex"
        requestSrc.Method = "COPY"
        requestSrc.ContentType = "application/xml"
        ' authToken is read at call time and joined to "Basic " unchanged, so it must already hold
        ' the encoded credentials when the method runs.
        requestSrc.Headers.Add("Authorization", "Basic " + authToken)
        ' Destination is sent exactly as given, with no escaping or trailing-slash handling done
        ' here.
        requestSrc.Headers.Add("Destination", UriDest)
        ' WebDAV reads Overwrite "F" as a refusal to replace an existing target and "T" as
        ' permission to replace it, which decides between the 412 and 204 outcomes below.
        If Overwrite = False Then
            requestSrc.Headers.Add("Overwrite", "F")
        Else
            requestSrc.Headers.Add("Overwrite", "T")
        End If

        ' The Using block disposes the response on every path out, including the Throw in Case
        ' Else.
        Using RESPONSEsrc As HttpWebResponse = DirectCast(Await requestSrc.GetResponseAsync, HttpWebResponse)
            Dim ItemOrError = New JSON.JSONCopyMove
            Select Case RESPONSEsrc.StatusCode
                Case HttpStatusCode.Created ' 201
                    ItemOrError.StatusSTR = JSONCopyMove.CopyMoveStatus.FileCopiedMoved
                    ItemOrError.StatusBOOL = True
                ' 204 is the WebDAV reply when the target already existed and was replaced, so it
                ' counts as success but is reported apart from a fresh 201.
                Case HttpStatusCode.NoContent ' 204
                    ItemOrError.StatusSTR = JSONCopyMove.CopyMoveStatus.FileOverwrited
                    ItemOrError.StatusBOOL = True
                ' 412 is what the server sends when Overwrite is "F" and the target exists; it
                ' gives a result with StatusBOOL False instead of an exception.
                Case HttpStatusCode.PreconditionFailed ' 412
                    ItemOrError.StatusSTR = JSONCopyMove.CopyMoveStatus.FileAlreadyExists
                    ItemOrError.StatusBOOL = False
                ' Any other status is cast directly into CopyMoveStatus and then raised through
                ' ExceptionCls with the status description and the numeric code as text, so
                ' callers must catch these cases rather than inspect a result.
                Case Else
                    ItemOrError.StatusSTR = CType(RESPONSEsrc.StatusCode, JSONCopyMove.CopyMoveStatus)
                    ItemOrError.StatusBOOL = False
                    Throw ExceptionCls.CreateException(RESPONSEsrc.StatusDescription, CStr(RESPONSEsrc.StatusCode))
            End Select
            Return ItemOrError
        End Using
    End Function

    Shared Async Function COPY_RENAME(UriFile As String, UriDestDir As String, NewName As String, Overwrite As Boolean) As Task(Of JSON.JSONCopyMove)
        ServicePointManager.Expect100Continue = True
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Dim requestSrc As HttpWebRequest = Nothing
        requestSrc = DirectCast(WebRequest.Create(UriFile), HttpWebRequest)
        requestSrc.PreAuthenticate = True
        requestSrc.UserAgent = "CalmeMex"
        requestSrc.Method = "COPY"
        requestSrc.ContentType = "application/xml"
        requestSrc.Headers.Add("Authorization", "Basic " + authToken)
        requestSrc.Headers.Add("Destination", UriDestDir + NewName)
        If Overwrite = False Then
            requestSrc.Headers.Add("Overwrite", "F")
        Else
            requestSrc.Headers.Add("Overwrite", "T")
        End If

        Using RESPONSEsrc As HttpWebResponse = DirectCast(Await requestSrc.GetResponseAsync, HttpWebResponse)
            Dim ItemOrError = New JSON.JSONCopyMove
            Select Case RESPONSEsrc.StatusCode
                Case HttpStatusCode.Created ' 201
                    ItemOrError.StatusSTR = JSONCopyMove.CopyMoveStatus.FileCopiedMoved
                    ItemOrError.StatusBOOL = True
                Case HttpStatusCode.NoContent ' 204
                    ItemOrError.StatusSTR = JSONCopyMove.CopyMoveStatus.FileOverwrited
                    ItemOrError.StatusBOOL = True
                Case HttpStatusCode.PreconditionFailed ' 412
                    ItemOrError.StatusSTR = JSONCopyMove.CopyMoveStatus.FileAlreadyExists
                    ItemOrError.StatusBOOL = False
                Case Else
                    ItemOrError.StatusSTR = CType(RESPONSEsrc.StatusCode, JSONCopyMove.CopyMoveStatus)
                    ItemOrError.StatusBOOL = False
                    Throw ExceptionCls.CreateException(RESPONSEsrc.StatusDescription, CStr(RESPONSEsrc.StatusCode))
            End Select
            Return ItemOrError
        End Using
    End Function

#End Region

#Region "SHARED: MOVE (File / Directory)"

    ''' <summary>
    ''' Moves UriFile to UriDest with the same headers and status mapping as COPY; on success the
    ''' resource is no longer at its old URI.
    ''' </summary>
    Shared Async Function MOVE(UriFile As String, UriDest As String, Overwrite As Boolean) As Task(Of JSON.JSONCopyMove)
        ServicePointManager.Expect100Continue = True
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Dim requestSrc As HttpWebRequest = Nothing
        requestSrc = DirectCast(WebRequest.Create(UriFile), HttpWebRequest)
        requestSrc.PreAuthenticate = True
        requestSrc.UserAgent = "CalmeMex"
        requestSrc.Method = "MOVE"
        requestSrc.ContentType = "application/xml"
        requestSrc.Headers.Add("Authorization", "Basic " + authToken)
        requestSrc.Headers.Add("Destination", UriDest)
        If Overwrite = False Then
            requestSrc.Headers.Add("Overwrite", "F")
        Else
            requestSrc.Headers.Add("Overwrite", "T")
        End If

        Using RESPONSEsrc As HttpWebResponse = DirectCast(Await requestSrc.GetResponseAsync, HttpWebResponse)
            Dim ItemOrError = New JSON.JSONCopyMove
            Select Case RESPONSEsrc.StatusCode
                Case HttpStatusCode.Created ' 201
                    ItemOrError.StatusSTR = JSONCopyMove.CopyMoveStatus.FileCopiedMoved
                    ItemOrError.StatusBOOL = True
                Case HttpStatusCode.NoContent ' 204
                    ItemOrError.StatusSTR = JSONCopyMove.CopyMoveStatus.FileOverwrited
                    ItemOrError.StatusBOOL = True
                Case HttpStatusCode.PreconditionFailed ' 412
                    ItemOrError.StatusSTR = JSONCopyMove.CopyMoveStatus.FileAlreadyExists
                    ItemOrError.StatusBOOL = False
                Case Else
                    ItemOrError.StatusSTR = CType(RESPONSEsrc.StatusCode, JSONCopyMove.CopyMoveStatus)
                    ItemOrError.StatusBOOL = False
                    Throw ExceptionCls.CreateException(RESPONSEsrc.StatusDescription, CStr(RESPONSEsrc.StatusCode))
            End Select
            Return ItemOrError
        End Using
    End Function

    ''' <summary>
    ''' Combines MOVE with the concatenated destination of COPY_RENAME, so UriDestDir must end with
    ''' "/" for NewName to land inside it.
    ''' </summary>
    Shared Async Function MOVE_RENAME(UriFile As String, UriDestDir As String, NewName As String, Overwrite As Boolean) As Task(Of JSON.JSONCopyMove)
        ServicePointManager.Expect100Continue = True
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Dim requestSrc As HttpWebRequest = Nothing
        requestSrc = DirectCast(WebRequest.Create(UriFile), HttpWebRequest)
        requestSrc.PreAuthenticate = True
        requestSrc.Method = "MOVE"
        requestSrc.ContentType = "application/xml"
        requestSrc.UserAgent = "CalmeMex"
        requestSrc.Headers.Add("Authorization", "Basic " + authToken)
        requestSrc.Headers.Add("Destination", UriDestDir + NewName)
        If Overwrite = False Then
            requestSrc.Headers.Add("Overwrite", "F")
        Else
            requestSrc.Headers.Add("Overwrite", "T")
        End If

        Using RESPONSEsrc As HttpWebResponse = DirectCast(Await requestSrc.GetResponseAsync, HttpWebResponse)
            Dim ItemOrError = New JSON.JSONCopyMove
            Select Case RESPONSEsrc.StatusCode
                Case HttpStatusCode.Created ' 201
                    ItemOrError.StatusSTR = JSONCopyMove.CopyMoveStatus.FileCopiedMoved
                    ItemOrError.StatusBOOL = True
                Case HttpStatusCode.NoContent ' 204
                    ItemOrError.StatusSTR = JSONCopyMove.CopyMoveStatus.FileOverwrited
                    ItemOrError.StatusBOOL = True
                Case HttpStatusCode.PreconditionFailed ' 412
                    ItemOrError.StatusSTR = JSONCopyMove.CopyMoveStatus.FileAlreadyExists
                    ItemOrError.StatusBOOL = False
                Case Else
                    ItemOrError.StatusSTR = CType(RESPONSEsrc.StatusCode, JSONCopyMove.CopyMoveStatus)
                    ItemOrError.StatusBOOL = False
                    Throw ExceptionCls.CreateException(RESPONSEsrc.StatusDescription, CStr(RESPONSEsrc.StatusCode))
            End Select
            Return ItemOrError
        End Using
    End Function

#End Region

#Region "Methods of WebDav Client instance (File / Directory)"

#Region "PROPFIND"

    ''' <summary>
    ''' Lists a collection with one PROPFIND request and turns each multistatus response entry into
    ''' a JSON.Item, except the entry for the requested path itself. Depth goes into the Depth
    ''' header unchanged: 0 asks only for the target and 1 adds its direct children. The request
    ''' goes to WClient.DAVbase, but the self-entry filter compares each href with BasePath, so Path
    ''' must have the same form as the hrefs the server returns, such as "/Folder/".
    ''' </summary>
    Shared Async Function PROPFIND(Path As String, Depth As Integer) As Task(Of List(Of JSON.Item))
        ServicePointManager.Expect100Continue = True
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        ' BasePath is shared, so an overlapping PROPFIND can assign a new value before the loop
        ' below reads it.
        WClient.BasePath = Path
        Dim TheXMLCollection As New List(Of JSON.Item)
        ' FormatFileSize is applied to the text form of each size and quota value to fill
        ' SizeCapacity, TotalQuota and UsedQuota.
        Dim SizeToString As Func(Of String, String) = AddressOf FormatFileSize

        Dim requestTarget As HttpWebRequest = Nothing
        requestTarget = DirectCast(WebRequest.Create(WClient.DAVbase), HttpWebRequest)
        requestTarget.PreAuthenticate = True
        requestTarget.Method = "PROPFIND"
        requestTarget.ContentType = "application/xml"
        requestTarget.KeepAlive = True
        requestTarget.UserAgent = "CalmeMex"
        ' Setting Depth through the indexer replaces any existing value instead of adding a second
        ' header.
        requestTarget.Headers("Depth") = CStr(Depth)
        requestTarget.Headers.Add("Authorization", "Basic " + authToken)

        Using RESPONSE As HttpWebResponse = DirectCast(Await requestTarget.GetResponseAsync, HttpWebResponse)
            Using STREAMreader As New StreamReader(RESPONSE.GetResponseStream)
                Dim ResponseSTR As String = Await STREAMreader.ReadToEndAsync
                ' The whole body is read into a string first so that it can be deserialized into
                ' multistatus and also copied verbatim onto each item's XML property.
                Dim SERIALIZER As New XmlSerializer(GetType(multistatus))

                Using READER As New StringReader(ResponseSTR)
                    Dim XMLmultistatus As multistatus = CType(SERIALIZER.Deserialize(READER), multistatus)

                    Dim XMLresp As responseType() = XMLmultistatus.response
                    ' Entries are handled in the order the server returned them, and the output
                    ' list keeps that order.
                    For i As Integer = 0 To XMLresp.Length - 1 Step 1
                        Dim MSresponse As responseType = XMLresp(i)
                        ' Leading and trailing slashes are stripped from both sides so that
                        ' "/Folder/" and "Folder" compare equal. For BasePath "/Folder/" and href
                        ' "/Folder/", both become "Folder" and the entry is skipped.
                        Dim FullPath As String = WClient.BasePath.TrimEnd("/"c).TrimStart("/"c)
                        Dim XMLForJSONPath As String = MSresponse.href.TrimEnd("/"c).TrimStart("/"c)

                        If FullPath = XMLForJSONPath Then
                            ' https://server.domain.com:443/Folder/ == https://server.domain.com:443/Folder/
                            Continue For
                        End If

                        Dim FullPathTMP As String
                        If MSresponse.propstat.prop.resourcetype.collection Is Nothing Then
                            ' Soubor
                            FullPathTMP = String.Format("{0}{1}", Server, MSresponse.href).TrimEnd("/"c)
                        Else
                            ' Adresář
                            FullPathTMP = String.Format("{0}{1}", Server, MSresponse.href).TrimEnd("/"c) + "/"
                        End If

                        Dim FSFullPath As String = FullPathTMP
                        Dim FSPathWithAuth As String
                        ' The Uri constructor throws UriFormatException if Server plus href is not
                        ' an absolute URI, and that ends the whole listing.
                        Dim FSPathFull = New System.Uri(FSFullPath)
                        Dim FSAbsoluteUri = FSPathFull.AbsoluteUri
                        Dim FSHost = FSPathFull.Host
                        Dim FSReplaceWith = "{0}:{1}@{2}:{3}"
                        ' The host and port part of the address becomes user:pass@host:port, with
                        ' the server's own port.
                        FSPathWithAuth = FSAbsoluteUri.Replace(FSPathFull.Authority, String.Format(FSReplaceWith, User.Replace("@", "%40"), Pass, FSPathFull.Host, FSPathFull.Port))

                        Dim JSONresponse = New JSON.Item
                        ' Name is the last segment of the href after trailing slashes are removed,
                        ' then URL-decoded, so "/Folder/My%20File.txt" and "/Folder/Sub/" give "My
                        ' File.txt" and "Sub".
                        JSONresponse.Name = WebUtility.UrlDecode(MSresponse.href.TrimEnd("/"c).Split("/"c).Last)
                        JSONresponse.PathFull = FSFullPath
                        ' PathPart keeps the raw href, still URL-encoded and with any trailing
                        ' slash, unlike PathFull.
                        JSONresponse.PathPart = MSresponse.href
                        JSONresponse.PathFullWithAuth = FSPathWithAuth

                        JSONresponse.ContentType = MSresponse.propstat.prop.getcontenttype
                        JSONresponse.CreationDate = MSresponse.propstat.prop.creationdate

                        JSONresponse.FileTag = MSresponse.propstat.prop.getetag
                        JSONresponse.ModifiedDate = MSresponse.propstat.prop.getlastmodified
                        ' 0 and 1 follow the same collection test used for the path above, so
                        ' SingleOrCollection and the trailing slash on PathFull always agree.
                        JSONresponse.SingleOrCollection = CType(If(MSresponse.propstat.prop.resourcetype.collection Is Nothing, 0, 1), Item.FileOrDir)
                        ' The content length goes to FormatFileSize as text, while SizeLength
                        ' keeps the unformatted number as a string.
                        JSONresponse.SizeCapacity = SizeToString(CStr(MSresponse.propstat.prop.getcontentlength))
                        JSONresponse.SizeLength = CStr(MSresponse.propstat.prop.getcontentlength)
                        JSONresponse.TotalQuota = SizeToString(CStr(MSresponse.propstat.prop.quotaavailablebytes))
                        ' By the XmlSerializer Specified pattern, these flags are True only when
                        ' the server sent the quota element, so consumers should check them before
                        ' relying on TotalQuota and UsedQuota.
                        JSONresponse.TotalQuotaSpecified = MSresponse.propstat.prop.quotaavailablebytesSpecified
                        JSONresponse.UsedQuota = SizeToString(CStr(MSresponse.propstat.prop.quotausedbytes))
                        JSONresponse.UsedQuotaSpecified = MSresponse.propstat.prop.quotausedbytesSpecified
                        ' Each item holds the full response string, not just its own entry.
                        JSONresponse.XML = ResponseSTR

                        Dim jsonresponse2 As Item = JSONresponse

                        If MSresponse.href IsNot String.Empty Then
                            TheXMLCollection.Add(jsonresponse2)
                        End If
                    Next
                End Using
            End Using
        End Using
        Return TheXMLCollection
    End Function

#End Region

#Region "DELETE"

    ''' <summary>
    ''' Sends DELETE to TargetUri and returns True once a response arrives. The status code is not
    ''' examined, so any failure reaches the caller only as an exception from GetResponseAsync.
    ''' </summary>
    Shared Async Function Delete(TargetUri As String) As Task(Of Boolean)
        ServicePointManager.Expect100Continue = True
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim requestTarget As HttpWebRequest = Nothing
        requestTarget = DirectCast(WebRequest.Create(TargetUri), HttpWebRequest)
        requestTarget.PreAuthenticate = True
        requestTarget.Method = "DELETE"
        requestTarget.ContentType = "application/xml"
        requestTarget.UserAgent = "CalmeMex"
        requestTarget.KeepAlive = True
        requestTarget.Headers.Add("Authorization", "Basic " + authToken)

        Using RESPONSE As HttpWebResponse = DirectCast(Await requestTarget.GetResponseAsync, HttpWebResponse)

            Using STREAMreader As Stream = RESPONSE.GetResponseStream

                Dim myBuffer As Byte() = New Byte(8192 - 1) {}
                Dim str As String = String.Empty
                Dim bytesRead As Integer = 0

                ' Drains the body in reads of up to 8192 bytes and appends each chunk as UTF-8 to
                ' str; the loop ends when ReadAsync returns 0 at the end of the stream.
                Do
                    bytesRead = Await STREAMreader.ReadAsync(myBuffer, 0, myBuffer.Length)

                    If bytesRead > 0 Then
                        str += System.Text.Encoding.UTF8.GetString(myBuffer, 0, bytesRead)
                    End If
                Loop While bytesRead > 0
            End Using

        End Using
        ' Reached whenever a response was obtained, whatever its status.
        Return True
    End Function

#End Region

#Region "MKCOL"

    Shared Async Function MKCOL(TargetPath_BASE As String, DirName As String) As Task(Of Boolean)
        ServicePointManager.Expect100Continue = True
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Dim request As HttpWebRequest = Nothing
        request = DirectCast(WebRequest.Create(TargetPath_BASE + DirName), HttpWebRequest)
        request.PreAuthenticate = True
        request.Method = "MKCOL"
        request.ContentType = "application/xml"
        request.UserAgent = "CalmeMex"
        request.Headers.Add("Authorization", "Basic " + authToken)

        Using RESPONSE As HttpWebResponse = DirectCast(Await request.GetResponseAsync, HttpWebResponse)

            If RESPONSE.StatusCode = HttpStatusCode.Created OrElse RESPONSE.StatusCode = HttpStatusCode.NoContent Then
                Return True
            End If

            Return False

        End Using

    End Function

#End Region

#Region "RENAME / MOVE"

#Region "RENAME / MOVE - FILE"

    ''' <summary>
    ''' Renames within the same parent by sending MOVE with a Destination made of the source's
    ''' parent URI followed by DestWithNewName; no Overwrite header is sent. Returns True for 201 or
    ''' 200, and any other status that arrives is raised through ExceptionCls.
    ''' </summary>
    Shared Async Function RENAME(SourceWithName As String, DestWithNewName As String) As Task(Of Boolean)
        ServicePointManager.Expect100Continue = True
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Dim request2 As HttpWebRequest = Nothing
        request2 = DirectCast(WebRequest.Create(SourceWithName), HttpWebRequest)
        request2.PreAuthenticate = True
        request2.UserAgent = "CalmeMex"
        request2.Method = "MOVE"
        request2.ContentType = "application/xml"
        request2.Headers.Add("Authorization", "Basic " + authToken)
        ' DestWithNewName is appended to the result of GetParentUriString unchanged, so it should
        ' be a bare name rather than a path.
        request2.Headers.Add("Destination", WClient.GetParentUriString(New Uri(SourceWithName)) + DestWithNewName)
        Using RESPONSE As HttpWebResponse = DirectCast(Await request2.GetResponseAsync, HttpWebResponse)
            ' 204, which WebDAV uses when an existing target was replaced, is not in this
            ' condition and therefore goes to the Throw.
            If RESPONSE.StatusCode = HttpStatusCode.Created OrElse RESPONSE.StatusCode = HttpStatusCode.OK Then
                Return True
            Else
                Throw ExceptionCls.CreateException(RESPONSE.StatusDescription, CStr(RESPONSE.StatusCode))
            End If
        End Using

    End Function

#End Region

#Region "RENAME / MOVE - DIR"

    ''' <summary>
    ''' Works as RENAME does, but for directories. The trailing slash of SourceWithName is trimmed
    ''' before the Uri is built, and one slash is appended after the new name, so Destination ends
    ''' in "/" whether or not SourceWithName did.
    ''' </summary>
    Shared Async Function RENAME_DIR(SourceWithName As String, DestWithNewName As String) As Task(Of Boolean)
        ServicePointManager.Expect100Continue = True
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Dim request As HttpWebRequest = Nothing
        request = DirectCast(WebRequest.Create(SourceWithName), HttpWebRequest)
        request.PreAuthenticate = True
        request.UserAgent = "CalmeMex"
        request.Method = "MOVE"
        request.ContentType = "application/xml"
        request.Headers.Add("Authorization", "Basic " + authToken)
        request.Headers.Add("Destination", WClient.GetParentUriString(New Uri(SourceWithName.TrimEnd("/"c))) + DestWithNewName + "/")
        Using RESPONSE As HttpWebResponse = DirectCast(Await request.GetResponseAsync, HttpWebResponse)
            ' As in RENAME, only 201 and 200 count as success, and a 204 reply is raised as an
            ' exception.
            If RESPONSE.StatusCode = HttpStatusCode.Created OrElse RESPONSE.StatusCode = HttpStatusCode.OK Then
                Return True
            Else
                Throw ExceptionCls.CreateException(RESPONSE.StatusDescription, CStr(RESPONSE.StatusCode))
            End If
        End Using
    End Function

#End Region
#End Region

#End Region

End Class
