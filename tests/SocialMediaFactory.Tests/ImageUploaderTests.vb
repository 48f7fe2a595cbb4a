Imports System.Drawing
Imports System.IO
Imports System.Net.Http
Imports System.Reflection
Imports SQLite

<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ImageUploaderTests

    Private Work As String

    <SetUp>
    Public Sub MakeFolder()
        If StartUp.StartupForm Is Nothing Then StartUp.StartupForm = New MainWindow()
        Work = Path.Combine(Path.GetTempPath(), "imageuploader-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Work)
        SavedShorten = ReadOnlySettings.RO_Seting.ShortenEnabled
        SavedClientId = ReadOnlySettings.RO_Seting.ImgurClientID
        SavedProxyUse = ReadOnlySettings.RO_Seting.ProxyUse
        SavedShortener = ReadOnlySettings.RO_Seting.ShortenServers
        SavedSheetType = ReadOnlySettings.RO_Seting.MultiThumbnailImgExt
        ReadOnlySettings.RO_Seting.ShortenServers = Enums.ShortenServersEnum.ISGD
        ReadOnlySettings.RO_Seting.MultiThumbnailImgExt = 0
        ' The uploads go through the stand-in (http_proxy), not a proxy of the settings.
        ReadOnlySettings.RO_Seting.ProxyUse = False
        ReadOnlySettings.RO_Seting.ShortenEnabled = False
        ReadOnlySettings.RO_Seting.ImgurClientID = "imageuploader-test"
    End Sub

    Private SavedShorten As Boolean
    Private SavedClientId As String
    Private SavedProxyUse As Boolean
    Private SavedShortener As Enums.ShortenServersEnum
    Private SavedSheetType As Integer

    <TearDown>
    Public Sub RemoveFolder()
        For Each t In Pending
            t.Dispose()
        Next
        Pending.Clear()
        ReadOnlySettings.RO_Seting.ShortenEnabled = SavedShorten
        ReadOnlySettings.RO_Seting.ImgurClientID = SavedClientId
        ReadOnlySettings.RO_Seting.ProxyUse = SavedProxyUse
        ReadOnlySettings.RO_Seting.ShortenServers = SavedShortener
        ReadOnlySettings.RO_Seting.MultiThumbnailImgExt = SavedSheetType
        Directory.Delete(Work, True)
    End Sub

    Private Shared ReadOnly Pending As New List(Of Timer)

#Region "Helpers"

    ''' <summary>A PNG file of one colour.</summary>
    Private Function MakePng(name As String, width As Integer, height As Integer, fill As Color) As String
        Dim p = Path.Combine(Work, name)
        Using bmp As New Bitmap(width, height)
            Using g = Graphics.FromImage(bmp)
                g.Clear(fill)
            End Using
            bmp.Save(p, Imaging.ImageFormat.Png)
        End Using
        Return p
    End Function

    Private Shared Iterator Function AllControls(parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each d In AllControls(c)
                Yield d
            Next
        Next
    End Function

    ''' <summary>When the next window other than owner shows, runs answer on it (once).</summary>
    Private Shared Sub OnNextWindow(owner As Form, answer As Action(Of Form))
        Dim timer As New Timer With {.Interval = 100}
        Pending.Add(timer)
        AddHandler timer.Tick, Sub()
                                   Dim dialog = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f IsNot owner AndAlso f.Visible AndAlso f IsNot StartUp.StartupForm)
                                   If dialog Is Nothing Then Return
                                   timer.Stop()
                                   timer.Dispose()
                                   answer(dialog)
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Answers the next open or save dialog with text in its file name box, as a user types it.</summary>
    Private Shared Sub AnswerFileDialog(owner As Form, text As String)
        OnNextWindow(owner, Sub(dialog)
                                AllControls(dialog).OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = text
                                AllControls(dialog).OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
                            End Sub)
    End Sub

    ''' <summary>Answers the next folder dialog with folder.</summary>
    Private Shared Sub AnswerFolderDialog(owner As Form, folder As String)
        OnNextWindow(owner, Sub(dialog)
                                Dim tree = AllControls(dialog).OfType(Of TreeView).First()
                                Dim browser = CType(tree.GetType().GetField("parentDialog", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(tree), FolderBrowserDialog)
                                browser.SelectedPath = folder
                                dialog.DialogResult = DialogResult.OK
                            End Sub)
    End Sub

    Private Shared Sub WaitFor(done As Func(Of Boolean), Optional seconds As Integer = 60)
        Dim until = Date.Now.AddSeconds(seconds)
        While Not done() AndAlso Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Assert.IsTrue(done(), "timed out")
    End Sub

    Private Shared Function Cell(form As _ImageUploader, row As Integer, column As String) As String
        Return CStr(form.DataGridView1.Rows(row).Cells(column).Value)
    End Function

    ''' <summary>Clicks a row's cell, as a user picks the row; the output and input buttons follow it.</summary>
    Private Shared Sub ClickCell(form As _ImageUploader, row As Integer, column As String)
        form.DataGridView1.CurrentCell = form.DataGridView1.Rows(row).Cells(column)
        Dim args As New DataGridViewCellEventArgs(form.DataGridView1.Columns(column).Index, row)
        GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form.DataGridView1, {args})
    End Sub

    Private Shared Function Fetch(link As String) As Byte()
        Using client As New HttpClient()
            Return client.GetByteArrayAsync(link).Result
        End Using
    End Function

    ''' <summary>Adds the files through the add button's open dialog, as a user picks them.</summary>
    Private Shared Sub AddFiles(form As _ImageUploader, files As String())
        AnswerFileDialog(form, String.Join(" ", files.Select(Function(f) """" & f & """")))
        form.TSB_AddlocalImagePath.PerformClick()
    End Sub

    ''' <summary>Uploads the image to a stand-in host directly, so the test has a web image to add.</summary>
    Private Shared Function WebImage(file As String) As String
        Using client As New HttpClient()
            Using form As New MultipartFormDataContent()
                form.Add(New ByteArrayContent(IO.File.ReadAllBytes(file)), "file", Path.GetFileName(file))
                Dim reply = client.PostAsync("https://vgy.me/upload", form).Result.Content.ReadAsStringAsync().Result
                Return Newtonsoft.Json.Linq.JObject.Parse(reply)("image").ToString()
            End Using
        End Using
    End Function

    Private Function FormWithThreeImages(form As _ImageUploader) As String()
        Dim files = {MakePng("red.png", 4, 3, Color.Red), MakePng("green.png", 5, 3, Color.Lime), MakePng("blue.png", 6, 3, Color.Blue)}
        AddFiles(form, files)
        Return files
    End Function

#End Region

    <Test>
    Public Sub ThreeImagesFromFilesAndOneFromAUrl_BecomeRows_AndADroppedTextFileAddsNone()
        Using form As New _ImageUploader()
            form.Show()
            Dim files = FormWithThreeImages(form)
            Dim link = WebImage(MakePng("web.png", 2, 2, Color.Yellow))
            OnNextWindow(form, Sub(dialog)
                                   Dim urls = CType(dialog, _AddUrls)
                                   urls.T_UrlsLines.Text = link
                                   urls.B_OK.PerformClick()
                               End Sub)
            form.TSB_AddImageUrl.PerformClick()

            Dim data As New DataObject()
            data.SetData(DataFormats.FileDrop, {Path.Combine(Work, "notes.txt")})
            GetType(Control).GetMethod("OnDragDrop", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form.DataGridView1, {New DragEventArgs(data, 0, 1, 1, DragDropEffects.All, DragDropEffects.Move)})

            Assert.AreEqual(4, form.DataGridView1.Rows.Count)
            CollectionAssert.AreEqual(files.Concat({link}).ToArray(), Enumerable.Range(0, 4).Select(Function(i) Cell(form, i, "Col_imglocation")).ToArray())
            Dim rows = form.DataGridView1.Rows.Cast(Of DataGridViewImgUpRow).ToList()
            CollectionAssert.AreEqual({"red.png", "green.png", "blue.png", "web.png"}, rows.Select(Function(r) r._ImageName).ToArray())
            Assert.AreEqual(Enums.ImagePathTypeEnum.Url, rows(3)._ImagePathType)
            Assert.IsTrue(form.GB_SaveAllCheckedInputImgs.Enabled)
        End Using
    End Sub

    <Test>
    Public Sub StartAllUploadsEachRowToItsHost_AndAFileThatIsNoImageFails()
        Using form As New _ImageUploader()
            form.Show()
            Dim files = FormWithThreeImages(form)
            Dim link = WebImage(MakePng("web.png", 2, 2, Color.Yellow))
            form.DataGridView1.Rows.Add(New DataGridViewImgUpRow(link, Enums.ImagePathTypeEnum.Url, Enums.ImagesUploadServersEnum.VGY, "web.png", ".png", False, False))
            form.DataGridView1.Rows(0).Cells("Col_servers").Value = "VGY"
            form.DataGridView1.Rows(1).Cells("Col_servers").Value = "Imgur"
            form.DataGridView1.Rows(2).Cells("Col_servers").Value = "VGY"
            File.WriteAllText(files(2), "not an image")
            form.TSB_StartAll.PerformClick()
            WaitFor(Function() Enumerable.Range(0, 4).All(Function(i) Cell(form, i, "Col_status").StartsWith("Finished") OrElse Cell(form, i, "Col_status").StartsWith("Failed")))

            StringAssert.StartsWith("https://vgy.me/", Cell(form, 0, "Col_output"))
            StringAssert.StartsWith("https://i.imgur.com/", Cell(form, 1, "Col_output"))
            CollectionAssert.AreEqual(File.ReadAllBytes(files(0)), Fetch(Cell(form, 0, "Col_output")))
            CollectionAssert.AreEqual(File.ReadAllBytes(files(1)), Fetch(Cell(form, 1, "Col_output")))
            Assert.AreEqual(String.Empty, Cell(form, 2, "Col_output"))
            StringAssert.StartsWith("Failed", Cell(form, 2, "Col_status"))
            StringAssert.Contains("not an image", Cell(form, 2, "Col_status"))
            ' The web row's image was downloaded and posted again.
            CollectionAssert.AreEqual(Fetch(link), Fetch(Cell(form, 3, "Col_output")))
        End Using
    End Sub

    <Test>
    Public Sub ImgurRowWithoutAClientId_EndsFailedWithTheServicesMessage()
        ReadOnlySettings.RO_Seting.ImgurClientID = Nothing
        Using form As New _ImageUploader()
            form.Show()
            FormWithThreeImages(form)
            form.DataGridView1.Rows(0).Cells("Col_servers").Value = "Imgur"
            Dim row = CType(form.DataGridView1.Rows(0), DataGridViewImgUpRow)
            Dim pending = StartIMGUploadCls.StartUP(row)
            WaitFor(Function() Cell(form, 0, "Col_status").StartsWith("Failed"))
            StringAssert.Contains("Authentication required", Cell(form, 0, "Col_status"))
            Assert.AreEqual(String.Empty, Cell(form, 0, "Col_output"))
        End Using
    End Sub

    ''' <summary>One upload per host class: each reads its host's reply for the link.</summary>
    <TestCase("TinyPic"), TestCase("PostImages"), TestCase("FunkyImg"), TestCase("SafeFieryMe"), TestCase("ImgSafe"), TestCase("PicIjo"),
     TestCase("ImgBB"), TestCase("PasteBoard"), TestCase("GeekPic"), TestCase("PicABox"), TestCase("SavePhoto"), TestCase("Tnfox"),
     TestCase("ImageBan"), TestCase("PicImage"), TestCase("PicPlus"), TestCase("Putre"), TestCase("NoelShack"), TestCase("Jupload"),
     TestCase("CasImages"), TestCase("ZupImages"), TestCase("FastPic"), TestCase("StupidChan")>
    Public Sub EachHostsReplyGivesALinkToTheImage(host As String)
        Using form As New _ImageUploader()
            form.Show()
            Dim file = MakePng("one.png", 3, 3, Color.Purple)
            form.DataGridView1.Rows.Add(New DataGridViewImgUpRow(file, Enums.ImagePathTypeEnum.Local, Enums.ImagesUploadServersEnum.VGY, "one.png", ".png", False, False))
            form.DataGridView1.Rows(0).Cells("Col_servers").Value = host
            Dim pending = StartIMGUploadCls.StartUP(form.DataGridView1.Rows(0))
            WaitFor(Function() Cell(form, 0, "Col_status").StartsWith("Finished") OrElse Cell(form, 0, "Col_status").StartsWith("Failed"))
            Assert.AreEqual("Finished", Cell(form, 0, "Col_status"))
            CollectionAssert.AreEqual(IO.File.ReadAllBytes(file), Fetch(Cell(form, 0, "Col_output")))
        End Using
    End Sub

    <Test>
    Public Sub WithShortenOn_TheLinksAreShortened_AndTheMainWindowsHistoryListsThem()
        Using db As New SQLiteConnection(TheHistory.DatabasePath(), True)
            db.DeleteAll(Of TheHistory)()
        End Using
        Dim shortLinks As String()
        Dim longLinks As New List(Of String)
        Using form As New _ImageUploader()
            form.Show()
            Dim files = FormWithThreeImages(form)
            form.DataGridView1.Rows.RemoveAt(2)
            form.CB_Shorten.Checked = True
            For i = 0 To 1
                form.DataGridView1.Rows(i).Cells("Col_servers").Value = If(i = 0, "VGY", "ImgBB")
            Next
            form.TSB_StartAll.PerformClick()
            WaitFor(Function() Enumerable.Range(0, 2).All(Function(i) Cell(form, i, "Col_output").StartsWith("https://is.gd/")))
            shortLinks = Enumerable.Range(0, 2).Select(Function(i) Cell(form, i, "Col_output")).ToArray()
            ' A short link leads to the uploaded image.
            CollectionAssert.AreEqual(File.ReadAllBytes(files(0)), Fetch(shortLinks(0)))
            form.CB_Shorten.Checked = False
        End Using
        Using db As New SQLiteConnection(TheHistory.DatabasePath(), True)
            Dim rows = db.Table(Of TheHistory)().ToList()
            CollectionAssert.AreEquivalent(shortLinks, rows.Select(Function(r) r.Output).ToArray())
            Assert.IsTrue(rows.All(Function(r) r.OutputType = TheHistory.Output_Type.ShortUrl))
            StringAssert.StartsWith("https://vgy.me/", rows.Single(Function(r) r.Output = shortLinks(0)).Input)
            StringAssert.StartsWith("https://imgbb.com/", rows.Single(Function(r) r.Output = shortLinks(1)).Input)
        End Using
        Using window As New MainWindow()
            window.Show()
            window.Tab_ShortenLinkToday_Btn.PerformClick()
            Assert.AreEqual(2, window.ShortenerLinks_DGV.Rows.Count)
        End Using
    End Sub

    <Test>
    Public Sub SaveInput_WritesTheCurrentRowsImage_AndSaveAllWritesOnlyTheCheckedRows()
        Using form As New _ImageUploader()
            form.Show()
            Dim files = FormWithThreeImages(form)
            Dim outFolder = Path.Combine(Work, "out")
            Directory.CreateDirectory(outFolder)

            ClickCell(form, 1, "Col_imglocation")
            Dim one = Path.Combine(outFolder, "saved-green.png")
            AnswerFileDialog(form, one)
            form.GB_SaveInputImg.PerformClick()
            WaitFor(Function() File.Exists(one))
            Using img = Image.FromFile(one)
                Assert.AreEqual(New Size(5, 3), img.Size)
            End Using

            form.DataGridView1.Rows(0).Cells("Col_CB").Value = False
            Dim allFolder = Path.Combine(Work, "all")
            Directory.CreateDirectory(allFolder)
            AnswerFolderDialog(form, allFolder)
            form.GB_SaveAllCheckedInputImgs.PerformClick()
            WaitFor(Function() Directory.GetFiles(allFolder).Length = 2)
            CollectionAssert.AreEquivalent({"green.png", "blue.png"}, Directory.GetFiles(allFolder).Select(Function(f) Path.GetFileName(f)).ToArray())
            Using img = Image.FromFile(Path.Combine(allFolder, "blue.png"))
                Assert.AreEqual(New Size(6, 3), img.Size)
            End Using
        End Using
    End Sub

    <Test>
    Public Sub TheGalleryShowsEveryRowsImage()
        Using form As New _ImageUploader()
            form.Show()
            Dim files = FormWithThreeImages(form)
            Dim bytes = File.ReadAllBytes(MakePng("bytes.png", 7, 7, Color.Black))
            form.DataGridView1.Rows.Add(New DataGridViewImgUpRow(bytes, Enums.ImagePathTypeEnum.Bytes, Enums.ImagesUploadServersEnum.VGY, "bytes.png", ".png", False, False))
            Dim shown As List(Of KeyValuePair(Of Object, Enums.GalaryImageTypeEnum)) = Nothing
            OnNextWindow(form, Sub(dialog)
                                   Dim gallery = CType(dialog, _ImagesGalary)
                                   shown = gallery._ImagesList_.ToList()
                                   gallery.Close()
                               End Sub)
            form.B_OpenInGalary.PerformClick()
            Assert.AreEqual(4, shown.Count)
            CollectionAssert.AreEqual(files, shown.Take(3).Select(Function(s) CStr(s.Key)).ToArray())
            CollectionAssert.AreEqual(bytes, File.ReadAllBytes(CStr(shown(3).Key)))
        End Using
    End Sub

    Private Function MakeVideo() As String
        Dim video = Path.Combine(Work, "clip.mp4")
        Using ff = Process.Start(New ProcessStartInfo("ffmpeg", "-loglevel error -y -f lavfi -i testsrc=duration=4:size=160x120:rate=10 -pix_fmt yuv420p """ & video & """") With {.UseShellExecute = False})
            ff.WaitForExit()
        End Using
        Return video
    End Function

    <Test>
    Public Sub AThumbnailSheetOfAVideo_AndFramesFromIt_BecomeRows()
        Dim video = MakeVideo()
        Using form As New _ImageUploader()
            form.Show()
            OnNextWindow(form, Sub(dialog)
                                   Dim sheet = CType(dialog, _MultiVideoThumbnail)
                                   sheet.T_Video.Text = video
                                   sheet.B_Create.PerformClick()
                               End Sub)
            form.TSB_MultiVideoThumbnail.PerformClick()
            Assert.AreEqual(1, form.DataGridView1.Rows.Count)
            Dim sheetRow = CType(form.DataGridView1.Rows(0), DataGridViewImgUpRow)
            Assert.AreEqual("clip.jpg", sheetRow._ImageName)
            Using img = ISisFunctions.FuncCore.BytesToImage(CType(sheetRow._ImagePath, Byte()))
                ' Several 160x120 thumbnails side by side.
                Assert.Greater(img.Width, 320)
            End Using

            OnNextWindow(form, Sub(dialog)
                                   Dim frames = CType(dialog, _ExtractFramesFromVideo)
                                   frames.T_Video.Text = video
                                   frames.T_Seconds.Text = "1, 3"
                                   frames.B_Extract.PerformClick()
                               End Sub)
            form.TSB_VideoFrames.PerformClick()
            Assert.AreEqual(3, form.DataGridView1.Rows.Count)
            Dim frameRows = form.DataGridView1.Rows.Cast(Of DataGridViewImgUpRow).Skip(1).ToList()
            CollectionAssert.AreEquivalent({"clip_frame1.jpg", "clip_frame2.jpg"}, frameRows.Select(Function(r) r._ImageName).ToArray())
            For Each r In frameRows
                Using img = ISisFunctions.FuncCore.BytesToImage(CType(r._ImagePath, Byte()))
                    Assert.AreEqual(New Size(160, 120), img.Size)
                End Using
            Next
            ' The frames are taken out of the output folder once they are rows.
            Assert.IsEmpty(Directory.GetFiles(Path.Combine(Application.StartupPath, "_output")))
        End Using
    End Sub

    ''' <summary>A token of a new, empty account of the stand-in's Dropbox, as the login screen gets one.</summary>
    Private Shared Function DropboxToken() As String
        Const Redirect = "https://localhost/AuthDone"
        Dim code As String
        Using c As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False})
            Dim r = c.GetAsync("https://www.dropbox.com/oauth2/authorize?response_type=code&client_id=smf&redirect_uri=" & Uri.EscapeDataString(Redirect)).Result
            code = Web.HttpUtility.ParseQueryString(r.Headers.Location.Query)("code")
        End Using
        Using c As New HttpClient()
            Dim fields As New FormUrlEncodedContent(New Dictionary(Of String, String) From {
                {"code", code}, {"grant_type", "authorization_code"}, {"client_id", "smf"}, {"client_secret", "s"}, {"redirect_uri", Redirect}})
            Return Newtonsoft.Json.Linq.JObject.Parse(c.PostAsync("https://api.dropboxapi.com/oauth2/token", fields).Result.Content.ReadAsStringAsync().Result)("access_token").ToString()
        End Using
    End Function

    <Test>
    Public Sub SendToCloud_PutsTheCurrentRowsImageInTheCloud_AndARefusedTokenSendsNothing()
        Dim token = DropboxToken()
        Dim saved = ReadOnlySettings.LLGN
        Try
            Using form As New _ImageUploader()
                form.Show()
                Dim files = FormWithThreeImages(form)
                ClickCell(form, 2, "Col_imglocation")
                ReadOnlySettings.LLGN = New CloudsLoginAPI.Enums.LatestLogin With {.Dropbox_Token = token}
                ' The button lists the clouds; the click on Dropbox sends the current row there.
                form.B_SendToCloud.PerformClick()
                Dim sent = form.SendRowToCloud(CType(form.DataGridView1.CurrentRow, DataGridViewImgUpRow), ExportToCloud_Cls.CloudNameEnum.Dropbox)
                WaitFor(Function() sent.IsCompleted)
                Assert.IsTrue(sent.Result)
                Assert.AreEqual("Image [blue.png] sent to [Dropbox]", form.StatusLabel.Text)
                Using c As New HttpClient()
                    Dim request As New HttpRequestMessage(HttpMethod.Post, "https://content.dropboxapi.com/2/files/download")
                    request.Headers.Add("Authorization", "Bearer " & token)
                    request.Headers.Add("Dropbox-API-Arg", "{""path"":""/blue.png""}")
                    CollectionAssert.AreEqual(File.ReadAllBytes(files(2)), c.SendAsync(request).Result.Content.ReadAsByteArrayAsync().Result)
                End Using

                ReadOnlySettings.LLGN = New CloudsLoginAPI.Enums.LatestLogin With {.Dropbox_Token = "refused"}
                Dim sending = form.SendRowToCloud(CType(form.DataGridView1.Rows(0), DataGridViewImgUpRow), ExportToCloud_Cls.CloudNameEnum.Dropbox)
                WaitFor(Function() sending.IsCompleted)
                Assert.IsFalse(sending.Result)
                Assert.AreEqual("Image [red.png] not sent to [Dropbox]", form.StatusLabel.Text)
            End Using
        Finally
            ReadOnlySettings.LLGN = saved
        End Try
    End Sub

End Class
