Imports System.IO

Namespace Global.PrireLor.PDFViewerExtractor

    ''' <summary>
    ''' Which Ghostscript to use. On Windows the command-line Ghostscript beside the given DLL
    ''' (gswin64c.exe / gswin32c.exe) runs; elsewhere the "gs" program on the PATH.
    ''' </summary>
    Public Class GhostscriptVersionInfo
        Public ReadOnly Property DllPath As String

        Public Sub New(DllPath As String)
            Me.DllPath = DllPath
        End Sub

        Friend ReadOnly Property Executable As String
            Get
                If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Return "gs"
                Dim folder As String = If(String.IsNullOrEmpty(DllPath), String.Empty, Path.GetDirectoryName(DllPath))
                Return Path.Combine(folder, If(Environment.Is64BitProcess, "gswin64c.exe", "gswin32c.exe"))
            End Get
        End Property
    End Class

End Namespace

Namespace Global.PrireLor.PDFViewerExtractor.Rasterizer

    ''' <summary>
    ''' Renders the pages of a PDF file to images with Ghostscript.
    ''' </summary>
    Public Class GhostscriptRasterizer
        Implements IDisposable

        Private _pdfPath As String
        Private _info As GhostscriptVersionInfo
        Private _pageCount As Integer
        Private _lastErrors As String = String.Empty

        ''' <summary>
        ''' Opens PdfPath and counts its pages. The third argument (load the DLL from memory) has no
        ''' meaning for the Ghostscript program and is not used.
        ''' </summary>
        Public Sub Open(PdfPath As String, Info As GhostscriptVersionInfo, DllFromMemory As Boolean)
            If Not File.Exists(PdfPath) Then Throw New FileNotFoundException("The PDF file does not exist.", PdfPath)
            _pdfPath = Path.GetFullPath(PdfPath)
            _info = Info
            Dim output As String = RunGhostscript("-q", "-dNODISPLAY", "-dSAFER", "--permit-file-read=" & _pdfPath, "-dNOPAUSE", "-dBATCH",
                                                  "-sPDFFile=" & _pdfPath, "-c", "PDFFile (r) file runpdfbegin pdfpagecount = quit")
            Dim count As Integer
            If _lastErrors.Trim() <> String.Empty OrElse Not Integer.TryParse(output.Trim(), count) Then
                Throw New InvalidDataException("Ghostscript could not read the PDF file: " & (output & _lastErrors).Trim())
            End If
            _pageCount = count
        End Sub

        Public ReadOnly Property PageCount As Integer
            Get
                Return _pageCount
            End Get
        End Property

        ''' <summary>
        ''' Page PageNumber (from 1) rendered at the given resolution.
        ''' </summary>
        Public Function GetPage(DpiX As Integer, DpiY As Integer, PageNumber As Integer) As Image
            If _pdfPath Is Nothing Then Throw New InvalidOperationException("No PDF file is open.")
            If PageNumber < 1 OrElse PageNumber > _pageCount Then Throw New ArgumentOutOfRangeException(NameOf(PageNumber), PageNumber, "The PDF file has no such page.")
            Dim png As String = Path.Combine(Path.GetTempPath(), "pdfpage_" & Guid.NewGuid().ToString("N") & ".png")
            Try
                RunGhostscript("-q", "-dSAFER", "-dNOPAUSE", "-dBATCH", "-sDEVICE=png16m", "-dTextAlphaBits=4", "-dGraphicsAlphaBits=4",
                               String.Format("-r{0}x{1}", DpiX, DpiY), "-dFirstPage=" & PageNumber, "-dLastPage=" & PageNumber,
                               "-sOutputFile=" & png, _pdfPath)
                If Not File.Exists(png) Then Throw New InvalidDataException("Ghostscript rendered no image for page " & PageNumber & ": " & _lastErrors.Trim())
                Using ms As New MemoryStream(File.ReadAllBytes(png))
                    Return New Bitmap(Image.FromStream(ms))
                End Using
            Finally
                If File.Exists(png) Then File.Delete(png)
            End Try
        End Function

        Private Function RunGhostscript(ParamArray Args As String()) As String
            Dim psi As New ProcessStartInfo(_info.Executable) With {
                .Arguments = String.Join(" ", Args.Select(Function(a) """" & a.Replace("""", "\""") & """")),
                .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .CreateNoWindow = True}
            Using p As Process = Process.Start(psi)
                Dim errText = p.StandardError.ReadToEndAsync()
                Dim outText As String = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                _lastErrors = errText.Result
                Return outText
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            _pdfPath = Nothing
        End Sub
    End Class

End Namespace
