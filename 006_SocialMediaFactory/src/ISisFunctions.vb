Imports System.Drawing.Imaging
Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Threading

Namespace Global.ISisFunctions

    ''' <summary>
    ''' The program's shared helpers: settings, files, streams, downloads, status and the speed meter.
    ''' A Module, so its members are also called unqualified where ISisFunctions is imported.
    ''' </summary>
    Public Module FuncCore

        Public Enum TypesToGetEnum
            images
            files
        End Enum

        ''' <summary>
        ''' The image file suffixes the uploaders accept, dot included and lower case.
        ''' </summary>
        Public ReadOnly Property ListOfImgExt As List(Of String) = New List(Of String) From {".jpg", ".jpeg", ".png", ".gif", ".bmp", ".webp"}

        ''' <summary>
        ''' Shows a status control that may have been hidden and repaints it at once.
        ''' </summary>
        Public Sub Status(TheControl As Control)
            If TheControl Is Nothing Then Exit Sub
            TheControl.Visible = True
            TheControl.Refresh()
        End Sub

        Private ReadOnly SaveSettingLock As New SemaphoreSlim(1, 1)

        ''' <summary>
        ''' Writes one option to the settings row (ID 1) of Settings\Wtoolkit.db3. The option's name
        ''' is the OptionsTable property of the same name. RO_Seting, which the program reads,
        ''' becomes the row written.
        ''' </summary>
        Public Async Function SaveSetting(Setting As SocialMedia_Factory.Enums.SettingsEnum, Value As Object) As Task
            Dim prop = GetType(SocialMedia_Factory.OptionsTable).GetProperty(Setting.ToString())
            If prop Is Nothing Then Throw New ArgumentException(String.Format("No option is named {0}.", Setting), NameOf(Setting))
            ' One write at a time: each rewrites the whole row it read.
            Await SaveSettingLock.WaitAsync()
            Try
                Dim db = New SQLite.SQLiteAsyncConnection(SocialMedia_Factory.SettingModule.SettingsFile("Wtoolkit.db3"), True)
                Await db.CreateTableAsync(Of SocialMedia_Factory.OptionsTable)()
                Dim row = Await db.FindAsync(Of SocialMedia_Factory.OptionsTable)(1)
                If row Is Nothing Then row = New SocialMedia_Factory.OptionsTable With {.ID = 1}
                Dim target As Type = If(Nullable.GetUnderlyingType(prop.PropertyType), prop.PropertyType)
                If target.IsEnum Then
                    prop.SetValue(row, [Enum].ToObject(target, Value))
                Else
                    prop.SetValue(row, Convert.ChangeType(Value, target))
                End If
                Await db.InsertOrReplaceAsync(row)
                Await db.CloseAsync()
                SocialMedia_Factory.ReadOnlySettings.RO_Seting = row
            Finally
                SaveSettingLock.Release()
            End Try
        End Function

        ''' <summary>
        ''' Every file under FolderPath and its subfolders; for images only those whose suffix is in
        ''' ListOfImgExt.
        ''' </summary>
        Public Function DirSearch(FolderPath As String, TypesToGet As TypesToGetEnum) As List(Of String)
            Dim found As New List(Of String)
            If String.IsNullOrEmpty(FolderPath) OrElse Not Directory.Exists(FolderPath) Then Return found
            For Each f As String In Directory.GetFiles(FolderPath, "*", SearchOption.AllDirectories)
                If TypesToGet = TypesToGetEnum.images AndAlso Not ListOfImgExt.Contains(Path.GetExtension(f).ToLowerInvariant()) Then Continue For
                found.Add(f)
            Next
            Return found
        End Function

        Public Function BytesToImage(Bytes As Byte()) As Image
            If Bytes Is Nothing Then Return Nothing
            ' GDI+ needs its stream for the image's life, so the image is copied into a bitmap.
            Using ms As New MemoryStream(Bytes)
                Using img As Image = Image.FromStream(ms)
                    Return New Bitmap(img)
                End Using
            End Using
        End Function

        Public Function ByteToImage(Bytes As Byte()) As Image
            Return BytesToImage(Bytes)
        End Function

        ''' <summary>
        ''' The image encoded in Format.
        ''' </summary>
        Public Function ImageToBytes(TheImage As Image, Format As ImageFormat) As Byte()
            Using ms As New MemoryStream
                TheImage.Save(ms, Format)
                Return ms.ToArray()
            End Using
        End Function

        ''' <summary>
        ''' The format picked in an image-type list, by its place: 0 JPG, 1 PNG, 2 BMP, 3 GIF, 4 TIFF.
        ''' </summary>
        Public Function ImageExtToImageFormat(Index As Integer) As ImageFormat
            Select Case Index
                Case 0 : Return ImageFormat.Jpeg
                Case 1 : Return ImageFormat.Png
                Case 2 : Return ImageFormat.Bmp
                Case 3 : Return ImageFormat.Gif
                Case 4 : Return ImageFormat.Tiff
                Case Else : Throw New ArgumentOutOfRangeException(NameOf(Index), Index, "No image type has this place in the list.")
            End Select
        End Function

        ''' <summary>
        ''' Enables or disables each of the controls.
        ''' </summary>
        Public Sub SetControlToEnable(Enable As Boolean, ParamArray Controls As Control())
            For Each c As Control In Controls
                c.Enabled = Enable
            Next
        End Sub

        Public Function BytesToStream(Bytes As Byte()) As Stream
            Return New MemoryStream(Bytes)
        End Function

        Public Function StreamToBytes(TheStream As Stream) As Byte()
            If TypeOf TheStream Is MemoryStream Then Return DirectCast(TheStream, MemoryStream).ToArray()
            Using ms As New MemoryStream
                If TheStream.CanSeek Then TheStream.Position = 0
                TheStream.CopyTo(ms)
                Return ms.ToArray()
            End Using
        End Function

        Public Function PathToBytes(FilePath As String) As Byte()
            Return File.ReadAllBytes(FilePath)
        End Function

        ''' <summary>
        ''' The size of a file, web file, stream or byte array, as text ("1.5 MB").
        ''' </summary>
        Public Function IMGsize(Source As Object, SourceType As Object) As String
            Select Case CInt(SourceType)
                Case SocialMedia_Factory.Enums.ImagePathTypeEnum.Local
                    Return Bytes_To_KbMbGb.SetBytes(New FileInfo(CStr(Source)).Length)
                Case SocialMedia_Factory.Enums.ImagePathTypeEnum.Stream
                    Return Bytes_To_KbMbGb.SetBytes(DirectCast(Source, Stream).Length)
                Case SocialMedia_Factory.Enums.ImagePathTypeEnum.Url
                    Using client As New HttpClient()
                        Using request As New HttpRequestMessage(HttpMethod.Head, CStr(Source))
                            Using response = client.SendAsync(request).Result
                                Dim length = response.Content.Headers.ContentLength
                                Return If(length.HasValue, Bytes_To_KbMbGb.SetBytes(length.Value), String.Empty)
                            End Using
                        End Using
                    End Using
                Case Else
                    Return Bytes_To_KbMbGb.SetBytes(DirectCast(Source, Byte()).Length)
            End Select
        End Function

        ''' <summary>
        ''' Downloads Url into a MemoryStream, through HCL when given, otherwise through a new client
        ''' that uses Proxy when it is set. TimeoutMinutes applies to a new client only.
        ''' </summary>
        Public Async Function GET_DownloadFileAsStream(Url As String, HCL As HttpProgressClass.HttpClientLib, Proxy As SocialMedia_Factory.ProxyConfig, TimeoutMinutes As Integer, ct As CancellationToken) As Task(Of Stream)
            Dim client As HttpClient = HCL
            Dim own As Boolean = client Is Nothing
            If own Then
                Dim handler As New HttpClientHandler
                If Proxy IsNot Nothing AndAlso Proxy.SetProxi Then
                    handler.Proxy = New WebProxy(Proxy.ProxiIP, CInt(Proxy.ProxiPort))
                    handler.UseProxy = True
                End If
                client = New HttpProgressClass.HttpClientLib(handler) With {.Timeout = TimeSpan.FromMinutes(Math.Max(1, TimeoutMinutes))}
            End If
            Try
                Using response = Await client.GetAsync(Url, HttpCompletionOption.ResponseHeadersRead, ct)
                    response.EnsureSuccessStatusCode()
                    Dim ms As New MemoryStream
                    Using body = Await response.Content.ReadAsStreamAsync()
                        Await body.CopyToAsync(ms, 81920, ct)
                    End Using
                    ms.Position = 0
                    Return ms
                End Using
            Finally
                If own Then client.Dispose()
            End Try
        End Function

        ''' <summary>
        ''' Asks where to save and writes the source there: bytes when SourceIsBytes, otherwise the
        ''' file or web address the source names. DefaultFileName fills the name box. True once saved.
        ''' </summary>
        Public Function SaveFileDialog(Source As Object, Extension As String, Optional SourceIsBytes As Boolean = True, Optional FileDialogTitle As String = "") As Boolean
            Using dlg As New SaveFileDialog
                Dim ext As String = If(Extension, String.Empty).TrimStart("."c)
                dlg.Filter = If(ext = String.Empty, "All Files|*.*", String.Format("{0} Files|*.{0}|All Files|*.*", ext))
                dlg.DefaultExt = ext
                dlg.AddExtension = True
                dlg.FileName = FileDialogTitle
                If dlg.ShowDialog() <> DialogResult.OK OrElse String.IsNullOrEmpty(dlg.FileName) Then Return False
                If SourceIsBytes Then
                    File.WriteAllBytes(dlg.FileName, DirectCast(Source, Byte()))
                Else
                    Dim src As String = CStr(Source)
                    If src.StartsWith("http://", StringComparison.OrdinalIgnoreCase) OrElse src.StartsWith("https://", StringComparison.OrdinalIgnoreCase) Then
                        Using wc As New WebClient
                            wc.DownloadFile(src, dlg.FileName)
                        End Using
                    Else
                        File.Copy(src, dlg.FileName, True)
                    End If
                End If
                Return True
            End Using
        End Function

        ''' <summary>
        ''' Opens a menu under TheButton to share the link on the named site in the browser or to
        ''' copy the link.
        ''' </summary>
        Public Sub TokenContextMenu(ShareUrl As String, TheButton As Control, SiteName As String)
            Dim menu As New ContextMenuStrip
            menu.Items.Add(String.Format("Share on {0}", SiteName), Nothing, Sub() Process.Start(ShareUrl))
            menu.Items.Add("Copy share link", Nothing, Sub() Clipboard.SetText(ShareUrl))
            AddHandler menu.Closed, Sub() menu.BeginInvoke(New Action(AddressOf menu.Dispose))
            menu.Show(TheButton, New Point(0, TheButton.Height))
        End Sub

        Private _speedMonitor As SocialMedia_Factory.NetworkMonitor
        Private _speedCts As CancellationTokenSource

        ''' <summary>
        ''' Starts (True) or stops (False) the speed meter: once a second it reports the download and
        ''' upload speed of the adapter chosen in the settings (all adapters when that one is missing).
        ''' </summary>
        Public Async Sub MonitorSpeedMeter(Enable As Boolean, Progress As IProgress(Of SocialMedia_Factory.SpeedReportStatus))
            If _speedCts IsNot Nothing Then _speedCts.Cancel()
            If _speedMonitor IsNot Nothing Then _speedMonitor.StopMonitoring()
            If Not Enable Then
                Progress?.Report(New SocialMedia_Factory.SpeedReportStatus With {.Enabled = False, .Download = String.Empty, .Upload = String.Empty, .Both = String.Empty})
                Exit Sub
            End If

            Dim monitor As New SocialMedia_Factory.NetworkMonitor
            _speedMonitor = monitor
            Dim cts As New CancellationTokenSource
            _speedCts = cts
            Dim adapters = monitor.Adapters
            Dim chosen As Integer = SocialMedia_Factory.ReadOnlySettings.RO_Seting.SpeedMeterSelectedAdapter
            Dim watched As SocialMedia_Factory.NetworkAdapter() = If(chosen >= 0 AndAlso chosen < adapters.Length, {adapters(chosen)}, adapters)
            For Each adapter In watched
                monitor.StartMonitoring(adapter)
            Next
            Try
                While Not cts.IsCancellationRequested
                    Await Task.Delay(1000, cts.Token)
                    Dim down As Double = watched.Sum(Function(a) a.DownloadSpeed)
                    Dim up As Double = watched.Sum(Function(a) a.UploadSpeed)
                    Dim report As New SocialMedia_Factory.SpeedReportStatus With {
                        .Enabled = True,
                        .Download = Bytes_To_KbMbGb.SetBytes(down) & "/s",
                        .Upload = Bytes_To_KbMbGb.SetBytes(up) & "/s"}
                    report.Both = String.Format("Down {0}  Up {1}", report.Download, report.Upload)
                    Progress?.Report(report)
                End While
            Catch ex As TaskCanceledException
            Finally
                monitor.StopMonitoring()
            End Try
        End Sub

    End Module

    Public Class Controlz
        ''' <summary>
        ''' Removes and disposes every control inside Container.
        ''' </summary>
        Public Shared Sub ClearAllControls(Container As Control)
            For Each c As Control In Container.Controls.Cast(Of Control)().ToList()
                Container.Controls.Remove(c)
                c.Dispose()
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Byte counts as text in the largest fitting unit.
    ''' </summary>
    Public Class Bytes_To_KbMbGb
        Private Shared ReadOnly Units As String() = {"Bytes", "KB", "MB", "GB", "TB"}

        Public Shared Function SetBytes(Bytes As Double) As String
            Dim unit As Integer = 0
            Dim value As Double = Math.Abs(Bytes)
            While value >= 1024 AndAlso unit < Units.Length - 1
                value /= 1024
                unit += 1
            End While
            Return String.Format("{0:0.##} {1}", Math.Sign(Bytes) * value, Units(unit))
        End Function
    End Class

    Public Class GenerateRandomString
        Private Const Chars As String = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789"
        Private Shared ReadOnly Rnd As New Random()

        ''' <summary>
        ''' Length letters and digits picked at random.
        ''' </summary>
        Public Shared Function RandomString10Chart(Length As Integer) As String
            Dim sb As New Text.StringBuilder(Length)
            SyncLock Rnd
                For i As Integer = 1 To Length
                    sb.Append(Chars(Rnd.Next(Chars.Length)))
                Next
            End SyncLock
            Return sb.ToString()
        End Function
    End Class

    Public Class DLG_Tools
        ''' <summary>
        ''' Shows an open-file dialog; gives the dialog back with the chosen file in its Text, or
        ''' Nothing when cancelled.
        ''' </summary>
        Public Shared Function ShowOpenFileDialog(InitialDirectory As String, Multiselect As Boolean, ShowReadOnly As Boolean, ReadOnlyChecked As Boolean,
                                                  Filter As String, RestoreDirectory As Boolean, Optional FileName As String = "", Optional Title As String = "") As PrireLorFolderBrowserAddressBar.Core.FolderBrowserEx
            Dim dlg As New PrireLorFolderBrowserAddressBar.Core.FolderBrowserEx With {
                .InitialDirectory = InitialDirectory,
                .Multiselect = Multiselect,
                .ShowReadOnly = ShowReadOnly,
                .ReadOnlyChecked = ReadOnlyChecked,
                .Filter = Filter,
                .RestoreDirectory = RestoreDirectory,
                .Text = FileName,
                .Title = Title}
            If dlg.ShowDialog() = DialogResult.OK Then Return dlg
            Return Nothing
        End Function
    End Class

End Namespace
