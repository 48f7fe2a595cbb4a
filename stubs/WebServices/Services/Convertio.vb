' Convertio (api.convertio.co): the calls of 003 ConvertioSDK. POST /convert starts a conversion of a URL
' (input "url"), of HTML text ("raw") or of a file's Base64 ("base64") into an image (drawn with the source's
' text) or a PDF (a one-page PDF of the source's text). A conversion reports "convert" at its first status
' request and "finish" with its output link afterwards; /dl answers its content in Base64; /convert/list
' lists the API key's conversions.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Text.RegularExpressions

Namespace Services.Convertio
    Public Class ConvertioService
        Implements IService

        Private Class Conversion
            Public id As String
            Public apikey As String
            Public inputformat As String
            Public outputformat As String
            Public filename As String
            Public StatusCalls As Integer
            Public Result As Byte()
            Public Url As String
        End Class

        Private Shared ReadOnly Gate As New Object
        Private Shared ReadOnly Conversions As New List(Of Conversion)
        Private Shared ReadOnly Formats As String() = {"png", "jpg", "bmp", "gif", "tiff", "pdf"}

        Public ReadOnly Property Hosts As String() Implements IService.Hosts
            Get
                Return {"api.convertio.co"}
            End Get
        End Property

        Private Shared Function Fail(status As Integer, message As String) As StubResponse
            Return StubResponse.Json(New JObject From {{"code", status}, {"status", "error"}, {"error", message}}, status)
        End Function

        Private Shared Function Ok(data As JToken) As StubResponse
            Return StubResponse.Json(New JObject From {{"code", 200}, {"status", "ok"}, {"data", data}})
        End Function

        Private Shared Function MinutesLeft(apikey As String) As Integer
            Return Math.Max(0, 25 - Conversions.Where(Function(c) c.apikey = apikey).Count())
        End Function

        Public Function Handle(req As StubRequest) As StubResponse Implements IService.Handle
            Dim p = req.Path.TrimEnd("/"c)
            If req.Method = "POST" AndAlso p = "/convert" Then Return Start(req)
            If req.Method = "POST" AndAlso p = "/convert/list" Then Return List(req)
            Dim m = Regex.Match(p, "^/convert/([^/]+)/(status|dl)$")
            If req.Method <> "GET" OrElse Not m.Success Then Return Nothing
            Dim c As Conversion
            SyncLock Gate
                c = Conversions.FirstOrDefault(Function(x) x.id = m.Groups(1).Value)
                If c Is Nothing Then Return Fail(404, "No conversion with this ID")
                If m.Groups(2).Value = "status" Then
                    c.StatusCalls += 1
                    Dim data As New JObject From {{"id", c.id}, {"minutes", MinutesLeft(c.apikey)}}
                    If c.StatusCalls = 1 Then
                        data("step") = "convert"
                        data("step_percent") = 50
                        data("output") = ""
                    Else
                        data("step") = "finish"
                        data("step_percent") = 100
                        data("output") = New JObject From {{"url", c.Url}, {"size", c.Result.Length.ToString()}}
                    End If
                    Return Ok(data)
                End If
                If c.StatusCalls < 2 Then Return Fail(422, "Conversion is not finished")
                Return Ok(New JObject From {{"id", c.id}, {"encode", "base64"}, {"content", Convert.ToBase64String(c.Result)}})
            End SyncLock
        End Function

        Private Shared Function Start(req As StubRequest) As StubResponse
            Dim apikey = req.Field("apikey"), input = If(req.Field("input"), "url"), file = req.Field("file")
            Dim filename = req.Field("filename"), outfmt = If(req.Field("outputformat"), "").ToLowerInvariant()
            If String.IsNullOrEmpty(apikey) Then Return Fail(401, "This API Key is invalid")
            If String.IsNullOrEmpty(file) Then Return Fail(400, "No input file given")
            If Not Formats.Contains(outfmt) Then Return Fail(422, "Output format is not supported: " & outfmt)
            Dim source As String
            Select Case input
                Case "url"
                    source = file
                    If String.IsNullOrEmpty(filename) Then filename = New Uri(file).Host & ".html"
                Case "raw", "base64"
                    If String.IsNullOrEmpty(filename) Then Return Fail(400, "filename is required for input " & input)
                    Try
                        source = If(input = "raw", file, Encoding.UTF8.GetString(Convert.FromBase64String(file)))
                    Catch ex As FormatException
                        Return Fail(400, "file is not Base64")
                    End Try
                Case Else
                    Return Fail(400, "Unsupported input method: " & input)
            End Select
            Dim text = Regex.Replace(Regex.Replace(source, "<(script|style)[^>]*>.*?</\1>", " ", RegexOptions.Singleline Or RegexOptions.IgnoreCase), "<[^>]+>", " ")
            Dim lines = text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) Regex.Replace(l, "\s+", " ").Trim()).Where(Function(l) l.Length > 0).ToArray()
            Dim result = If(outfmt = "pdf", Pdf(lines), Image(lines, outfmt))
            Dim outName = IO.Path.GetFileNameWithoutExtension(filename) & "." & outfmt
            Dim c As New Conversion With {.id = Guid.NewGuid().ToString("N"), .apikey = apikey, .inputformat = IO.Path.GetExtension(filename).TrimStart("."c).ToLowerInvariant(),
                                          .outputformat = outfmt, .filename = outName, .Result = result, .Url = Store.Save("api.convertio.co", outName, result)}
            SyncLock Gate
                Conversions.Add(c)
                Return Ok(New JObject From {{"id", c.id}, {"minutes", MinutesLeft(apikey)}})
            End SyncLock
        End Function

        Private Shared Function List(req As StubRequest) As StubResponse
            Dim apikey = req.Field("apikey"), status = If(req.Field("status"), "all")
            If String.IsNullOrEmpty(apikey) Then Return Fail(401, "This API Key is invalid")
            Dim count = If(Integer.TryParse(req.Field("count"), Nothing), CInt(req.Field("count")), 10)
            SyncLock Gate
                Dim rows = Conversions.Where(Function(c) c.apikey = apikey).
                    Select(Function(c) New JObject From {{"id", c.id}, {"status", If(c.StatusCalls >= 2, "finished", "converting")},
                                                         {"minutes", "1"}, {"inputformat", c.inputformat}, {"outputformat", c.outputformat}, {"filename", c.filename}}).
                    Where(Function(j) status = "all" OrElse CStr(j("status")) = status).ToList()
                If count >= 0 Then rows = rows.Take(count).ToList()
                Return Ok(New JArray(rows))
            End SyncLock
        End Function

        Private Shared Function Image(lines As String(), fmt As String) As Byte()
            Using bmp As New Bitmap(480, 24 + 18 * Math.Max(1, lines.Length))
                Using g = Graphics.FromImage(bmp), f As New Font(FontFamily.GenericSansSerif, 10)
                    g.Clear(Color.White)
                    For i = 0 To lines.Length - 1
                        g.DrawString(lines(i), f, Brushes.Black, 8, 12 + 18 * i)
                    Next
                End Using
                Using ms As New IO.MemoryStream
                    Dim imgFmt = Select_(fmt)
                    bmp.Save(ms, imgFmt)
                    Return ms.ToArray()
                End Using
            End Using
        End Function

        Private Shared Function Select_(fmt As String) As ImageFormat
            Select Case fmt
                Case "jpg" : Return ImageFormat.Jpeg
                Case "bmp" : Return ImageFormat.Bmp
                Case "gif" : Return ImageFormat.Gif
                Case "tiff" : Return ImageFormat.Tiff
                Case Else : Return ImageFormat.Png
            End Select
        End Function

        ''' <summary>A one-page PDF 1.4 with the lines as text.</summary>
        Private Shared Function Pdf(lines As String()) As Byte()
            Dim esc = Function(s As String) s.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")
            Dim stream As New StringBuilder("BT /F1 12 Tf 50 800 Td 14 TL" & vbLf)
            For Each l In lines
                stream.Append("(" & esc(New String(l.Select(Function(ch) If(AscW(ch) < 128, ch, "?"c)).ToArray())) & ") '" & vbLf)
            Next
            stream.Append("ET")
            Dim objs = {"<< /Type /Catalog /Pages 2 0 R >>",
                        "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
                        "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Contents 4 0 R /Resources << /Font << /F1 5 0 R >> >> >>",
                        "<< /Length " & Encoding.ASCII.GetByteCount(stream.ToString()) & " >>" & vbLf & "stream" & vbLf & stream.ToString() & vbLf & "endstream",
                        "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>"}
            Dim sb As New StringBuilder("%PDF-1.4" & vbLf)
            Dim offsets As New List(Of Integer)
            For i = 0 To objs.Length - 1
                offsets.Add(Encoding.ASCII.GetByteCount(sb.ToString()))
                sb.Append((i + 1) & " 0 obj" & vbLf & objs(i) & vbLf & "endobj" & vbLf)
            Next
            Dim xref = Encoding.ASCII.GetByteCount(sb.ToString())
            sb.Append("xref" & vbLf & "0 " & (objs.Length + 1) & vbLf & "0000000000 65535 f " & vbLf)
            For Each o In offsets
                sb.Append(o.ToString("0000000000") & " 00000 n " & vbLf)
            Next
            sb.Append("trailer" & vbLf & "<< /Size " & (objs.Length + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
            Return Encoding.ASCII.GetBytes(sb.ToString())
        End Function
    End Class
End Namespace
