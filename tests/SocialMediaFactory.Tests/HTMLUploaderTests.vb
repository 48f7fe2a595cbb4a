Imports System.IO
Imports System.Net.Http
Imports System.Reflection

' The HTML uploader's jobs, driven through the screen and its dialogs as a user would. The paste
' bin and the cloud are the stand-in web services (http_proxy/https_proxy set by test.sh).
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class HTMLUploaderTests

    Private Const Page As String = "<html><head><title>First</title></head><body><p>one</p></body></html>"

    <OneTimeSetUp>
    Public Sub MainWindowFirst()
        If StartUp.StartupForm Is Nothing Then StartUp.StartupForm = New MainWindow()
    End Sub

    ''' <summary>Runs the message loop until work is done, so awaits in the forms' code go on.</summary>
    Private Shared Function Pump(Of T)(work As Task(Of T)) As T
        PumpUntil(Function() work.IsCompleted)
        Return work.GetAwaiter().GetResult()
    End Function

    Private Shared Sub Pump(work As Task)
        PumpUntil(Function() work.IsCompleted)
        work.GetAwaiter().GetResult()
    End Sub

    Private Shared Sub PumpUntil(done As Func(Of Boolean))
        Dim till = Date.Now.AddSeconds(60)
        While Not done() AndAlso Date.Now < till
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        End While
        Assert.IsTrue(done(), "timed out")
    End Sub

    ''' <summary>Acts on the dialog of type T once it is shown (the caller's ShowDialog then blocks).</summary>
    Private Shared Function AllControls(c As Control) As IEnumerable(Of Control)
        Return {c}.Concat(c.Controls.OfType(Of Control).SelectMany(Function(x) AllControls(x)))
    End Function

    Private Shared Sub WhenShown(Of T As Form)(act As Action(Of T), Optional fits As Func(Of T, Boolean) = Nothing)
        Dim timer As New Timer With {.Interval = 50}
        Dim till = Date.Now.AddSeconds(60)
        AddHandler timer.Tick, Sub()
                                   Dim dialog = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(d) d.Visible AndAlso (fits Is Nothing OrElse fits(d)))
                                   If dialog Is Nothing AndAlso Date.Now > till Then
                                       ' Never seen: end the open modal dialogs so the test fails instead of hanging.
                                       timer.Stop()
                                       For Each open In Application.OpenForms.OfType(Of Form)().Where(Function(f) f.Modal).ToList()
                                           open.DialogResult = DialogResult.Cancel
                                       Next
                                   End If
                                   If dialog Is Nothing Then Return
                                   timer.Stop()
                                   timer.Dispose()
                                   act(dialog)
                               End Sub
        timer.Start()
    End Sub

    Private Shared Sub ClickToolbar(screen As _HTMLUploader, name As String)
        screen.TheToolBar1.Items(name).PerformClick()
    End Sub

    Private Shared Function TempPage(html As String) As String
        Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".html")
        IO.File.WriteAllText(file, html)
        Return file
    End Function

    <Test>
    Public Sub NewPage_EmptiesThePage_AndTheTitleBoxWritesItsTitle()
        Using screen As New _HTMLUploader
            screen.Show()
            screen.PrireLorHtmlEditor1.DocumentHTML = Page
            screen.TSL_PagePath.Text = "/somewhere/old.html"
            screen.TSB_NewPage.PerformClick()
            StringAssert.DoesNotContain("<p>one</p>", screen.PrireLorHtmlEditor1.DocumentHTML)
            Assert.AreEqual("unsaved", screen.TSL_PagePath.Text)
            Assert.AreEqual("", screen.PrireLorHtmlEditor1.DocumentTitle)

            screen.TST_PageTitel.Text = "Intro"
            StringAssert.Contains("<title>Intro</title>", screen.PrireLorHtmlEditor1.DocumentHTML)
        End Using
    End Sub

    <Test>
    Public Sub TypedText_IsFormattedThroughTheToolbar_AndUndoBringsTheFormatBack()
        Using screen As New _HTMLUploader
            screen.Show()
            screen.TSB_NewPage.PerformClick()
            screen.PrireLorHtmlEditor1.InsertHtml("<b>Hello</b> <i>world</i>")
            ClickToolbar(screen, "TSB_SelectAll")
            ClickToolbar(screen, "TSB_RemoveFormat")
            StringAssert.Contains("Hello world", screen.PrireLorHtmlEditor1.DocumentHTML)
            StringAssert.DoesNotContain("<b>", screen.PrireLorHtmlEditor1.DocumentHTML)

            ClickToolbar(screen, "TSB_Undo")
            StringAssert.Contains("<b>Hello</b>", screen.PrireLorHtmlEditor1.DocumentHTML)
        End Using
    End Sub

    <Test>
    Public Sub LinkImageAndVideo_AreInsertedFromTheirDialogs_AndAnEmptyAddressInsertsNothing()
        Using screen As New _HTMLUploader
            screen.Show()
            screen.TSB_NewPage.PerformClick()
            WhenShown(Of _InsertLink)(Sub(d)
                                          d.T_Url.Text = "https://example.com/a?x=1&y=2"
                                          d.T_Text.Text = "Example"
                                          d.B_Insert.PerformClick()
                                      End Sub)
            screen.TSB_Hyperlink.PerformClick()
            WhenShown(Of _InsertImage)(Sub(d)
                                           d.T_Url.Text = "https://example.com/cat.png"
                                           d.T_Text.Text = "A cat"
                                           d.B_Insert.PerformClick()
                                       End Sub)
            screen.TSB_Image.PerformClick()
            WhenShown(Of _InsertVideo)(Sub(d)
                                           d.T_YoutubeUrl.Text = "https://www.youtube.com/watch?v=abc123"
                                           d.B_Insert.PerformClick()
                                       End Sub)
            screen.TSB_YouTubeVideo.PerformClick()

            Dim html = screen.PrireLorHtmlEditor1.DocumentHTML
            StringAssert.Contains("<a href=""https://example.com/a?x=1&amp;y=2"">Example</a>", html)
            StringAssert.Contains("<img src=""https://example.com/cat.png"" alt=""A cat"" />", html)
            StringAssert.Contains("src=""https://www.youtube.com/embed/abc123""", html)
            Assert.Less(html.IndexOf("<img"), html.IndexOf("</body>"))

            WhenShown(Of _InsertLink)(Sub(d) d.B_Insert.PerformClick())
            screen.TSB_Hyperlink.PerformClick()
            Assert.AreEqual(html, screen.PrireLorHtmlEditor1.DocumentHTML)
        End Using
    End Sub

    <Test>
    Public Sub SavedPage_OpensAgainWithItsChangesAndTitle_AndAMissingFileLeavesThePage()
        Dim file = TempPage(Page)
        Using screen As New _HTMLUploader
            screen.Show()
            ' What the Open button runs on the file its dialog returns.
            Pump(screen.dodo(file))
            Assert.AreEqual("First", screen.TST_PageTitel.Text)
            Assert.AreEqual(file, screen.TSL_PagePath.Text)

            screen.PrireLorHtmlEditor1.InsertHtml("<p>two</p>")
            screen.TST_PageTitel.Text = "Second"
            screen.TSB_SavePage.PerformClick()
            PumpUntil(Function() screen.StatusLabel.Text = "File Saved.")
        End Using
        Using screen As New _HTMLUploader
            screen.Show()
            Pump(screen.dodo(file))
            StringAssert.Contains("<p>two</p>", screen.PrireLorHtmlEditor1.DocumentHTML)
            Assert.AreEqual("Second", screen.TST_PageTitel.Text)

            Pump(screen.dodo(file & ".missing"))
            Assert.AreEqual(file, screen.TSL_PagePath.Text)
            StringAssert.Contains("<p>two</p>", screen.PrireLorHtmlEditor1.DocumentHTML)
        End Using
        IO.File.Delete(file)
    End Sub

    ''' <summary>A Pasteee user key from the service.</summary>
    Private Shared Async Function NewPasteeeKey() As Task(Of String)
        Using c As New HttpClient
            Dim form As New FormUrlEncodedContent(New Dictionary(Of String, String) From {{"username", "u" & Guid.NewGuid().ToString("N")}, {"password", "pw"}})
            Dim r = Await c.PostAsync("https://api.paste.ee/v1/users/authenticate", form)
            Return CStr(Newtonsoft.Json.Linq.JObject.Parse(Await r.Content.ReadAsStringAsync())("key"))
        End Using
    End Function

    <Test>
    Public Sub PageText_IsSavedToThePasteBin_AndABadKeyOrAnotherBinSavesNothing()
        Dim token = ReadOnlySettings.RO_Seting.PasteeeToken
        Dim server = ReadOnlySettings.RO_Seting.TextbinServers
        Try
            ReadOnlySettings.RO_Seting.PasteeeToken = Pump(NewPasteeeKey())
            Using screen As New _HTMLUploader
                screen.Show()
                screen.PrireLorHtmlEditor1.DocumentHTML = Page
                Dim html = screen.PrireLorHtmlEditor1.DocumentHTML
                Dim links As New List(Of String)
                Dim statuses As New List(Of String)
                WhenShown(Of _SaveAsText)(Sub(d)
                                              Assert.AreEqual(html, d.T_Text.Text)
                                              d.CB_TextServers.SelectedIndex = Enums.TextBinServersEnum.HasteBin
                                              links.Add(Pump(d.UploadText()))
                                              statuses.Add(d.StatusLabel.Text)
                                              d.CB_TextServers.SelectedIndex = Enums.TextBinServersEnum.Pasteee
                                              links.Add(Pump(d.UploadText()))
                                              ReadOnlySettings.RO_Seting.PasteeeToken = "pasteee-not-issued"
                                              links.Add(Pump(d.UploadText()))
                                              statuses.Add(d.StatusLabel.Text)
                                              d.B_Close.PerformClick()
                                          End Sub)
                screen.TSB_SaveAsText.PerformClick()

                Assert.IsNull(links(0))
                StringAssert.Contains("HasteBin", statuses(0))
                StringAssert.StartsWith("https://paste.ee/p/", links(1))
                Using c As New HttpClient
                    Assert.AreEqual(html, Pump(c.GetStringAsync(links(1))))
                End Using
                Assert.IsNull(links(2))
                Assert.AreNotEqual("Uploaded.", statuses(1))
            End Using
        Finally
            ReadOnlySettings.RO_Seting.PasteeeToken = token
            ReadOnlySettings.RO_Seting.TextbinServers = server
        End Try
    End Sub

    Private Shared Function CloudinaryLogin() As CloudsLoginAPI.Enums.LatestLogin
        Return New CloudsLoginAPI.Enums.LatestLogin With {.Cloudinary_CloudName = "c" & Guid.NewGuid().ToString("N").Substring(0, 10), .Cloudinary_APIKey = "key1", .Cloudinary_APISecret = "secret1"}
    End Function

    <Test>
    Public Sub Page_IsExportedToTheCloudPickedFromTheList()
        Dim login = ReadOnlySettings.LLGN
        Try
            ReadOnlySettings.LLGN = CloudinaryLogin()
            Dim html As String
            Using screen As New _HTMLUploader
                screen.Show()
                screen.PrireLorHtmlEditor1.DocumentHTML = Page
                html = screen.PrireLorHtmlEditor1.DocumentHTML
                Dim exported As New List(Of Boolean)
                WhenShown(Of _CloudExportFilter)(Sub(d)
                                                     Assert.AreEqual("Cloudinary", d.L_Cloud.Text)
                                                     Assert.AreEqual("First.html", d.T_FileName.Text)
                                                     d.T_FileName.Text = ""
                                                     exported.Add(Pump(d.ExportText()))
                                                     d.T_FileName.Text = "page1.html"
                                                     exported.Add(Pump(d.ExportText()))
                                                     d.Close()
                                                 End Sub)
                screen.TSB_SaveInto.PerformClick()
                ' The list shows in a drop-down, not as a form of its own: found through Mono's list of tool strips.
                Dim strips = CType(GetType(ToolStripManager).GetField("toolstrips", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing), IEnumerable)
                Dim list = strips.Cast(Of WeakReference)().Select(Function(w) TryCast(w.Target, FreestyleContextMenuVB.PoperContainer)) _
                    .Where(Function(p) p IsNot Nothing AndAlso p.Visible).Select(Function(p) TryCast(DirectCast(p.Items(0), ToolStripControlHost).Control, _CloudsList)).Last(Function(l) l IsNot Nothing)
                Dim panel = list.FlowLayoutPanel1.Controls.Cast(Of Control)().First(Function(p) p.Tag.Equals(ExportToCloud_Cls.CloudNameEnum.Cloudinary))
                GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(panel, {EventArgs.Empty})
                PumpUntil(Function() exported.Count = 2)
                CollectionAssert.AreEqual({False, True}, exported)
            End Using

            Dim client As New CloudinarySDK.CClient(ReadOnlySettings.LLGN.Cloudinary_CloudName, "key1", "secret1")
            Dim stored = Pump(client.ListAllFiles(CloudinarySDK.CdYutilities.ResourceTypeEnum.raw))
            Assert.AreEqual(1, stored.resources.Count)
            Using c As New HttpClient
                Assert.AreEqual(html, Pump(c.GetStringAsync(stored.resources(0).secure_url)))
            End Using
        Finally
            ReadOnlySettings.LLGN = login
        End Try
    End Sub

    <Test>
    Public Sub FileListedFromTheCloud_IsDownloadedByTheImport_AndNoLoginListsNothing()
        Dim login = ReadOnlySettings.LLGN
        Try
            ReadOnlySettings.LLGN = Nothing
            Using dialog As New _CloudImport
                dialog.Show()
                Pump(dialog.ListFiles("Cloudinary"))
                Assert.AreEqual(0, dialog.TV_Files.Nodes.Count)
                Assert.IsNull(dialog.CloudinaryInstance)
            End Using

            ReadOnlySettings.LLGN = CloudinaryLogin()
            Dim client As New CloudinarySDK.CClient(ReadOnlySettings.LLGN.Cloudinary_CloudName, "key1", "secret1")
            For Each name In {"a.html", "b.html"}
                Using s As New MemoryStream(Text.Encoding.UTF8.GetBytes("<p>" & name & "</p>"))
                    Assert.IsTrue(Pump(client.Upload2Me(s, name, Nothing, Threading.CancellationToken.None)))
                End Using
            Next

            ' The user picks the cloud and a file in the import dialog, then the folder in the save dialog.
            Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
            Dim picked As String = Nothing
            WhenShown(Of _CloudImport)(Sub(d)
                                           Assert.AreEqual(7, d.FlowLayoutPanel1.Controls.Count)
                                           Pump(d.ListFiles("Cloudinary"))
                                           Assert.AreEqual(2, d.TV_Files.Nodes.Count)
                                           d.TV_Files.SelectedNode = d.TV_Files.Nodes(1)
                                           picked = d.FileNamePath
                                           WhenShown(Of Form)(Sub(save)
                                                                  Dim name = save.Controls.OfType(Of Control).SelectMany(Function(c) AllControls(c)).OfType(Of ComboBox)().First(Function(c) c.Text = picked)
                                                                  name.Text = Path.Combine(folder, picked)
                                                                  DirectCast(save.AcceptButton, Button).PerformClick()
                                                              End Sub, Function(f) f.GetType().FullName.EndsWith("CommonDialog+DialogForm"))
                                           d.B_Import.PerformClick()
                                       End Sub)
            Using screen As New _HTMLUploader
                screen.Show()
                screen.TSB_ImportFromCloud.PerformClick()
                PumpUntil(Function() File.Exists(Path.Combine(folder, picked)))
                StringAssert.IsMatch("^<p>[ab]\.html</p>$", File.ReadAllText(Path.Combine(folder, picked)))
            End Using
            Directory.Delete(folder, True)
        Finally
            ReadOnlySettings.LLGN = login
        End Try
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
    Public Sub DropboxFilePicked_IsDownloadedIntoTheFolderOfTheAddressBar_AndARefusedTokenListsNothing()
        Dim login = ReadOnlySettings.LLGN
        Try
            ReadOnlySettings.LLGN = New CloudsLoginAPI.Enums.LatestLogin With {.Dropbox_Token = "not-a-token"}
            Using dialog As New _CloudImport
                dialog.Show()
                Pump(dialog.ListFiles("Dropbox"))
                Assert.AreEqual(0, dialog.TV_Files.Nodes.Count)
                Assert.IsNull(dialog.DropboxInstance)
            End Using

            ReadOnlySettings.LLGN = New CloudsLoginAPI.Enums.LatestLogin With {.Dropbox_Token = DropboxToken()}
            Dim client As New dropboxSDK.DClient(ReadOnlySettings.LLGN.Dropbox_Token, dropboxSDK.DClient.DestinationType.Dropbox)
            For Each name In {"a.html", "b.html"}
                Using s As New MemoryStream(Text.Encoding.UTF8.GetBytes("<p>" & name & "</p>"))
                    Assert.IsTrue(Pump(client.Upload2Me(s, name, Nothing, Threading.CancellationToken.None)))
                End Using
            Next

            ' The user picks Dropbox and a file in the import dialog, and the folder in its address bar.
            Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
            Dim picked As String = Nothing
            WhenShown(Of _CloudImport)(Sub(d)
                                           Pump(d.ListFiles("Dropbox"))
                                           Assert.AreEqual(2, d.TV_Files.Nodes.Count)
                                           d.TV_Files.SelectedNode = d.TV_Files.Nodes(1)
                                           picked = d.TV_Files.SelectedNode.Text
                                           d.flb.PathContents = folder
                                           d.B_Import.PerformClick()
                                       End Sub)
            Using screen As New _HTMLUploader
                screen.Show()
                screen.TSB_ImportFromCloud.PerformClick()
                PumpUntil(Function() File.Exists(Path.Combine(folder, picked)))
                Assert.AreEqual("<p>" & picked & "</p>", File.ReadAllText(Path.Combine(folder, picked)))
                Assert.AreEqual(1, Directory.GetFiles(folder).Length)
            End Using
            Directory.Delete(folder, True)
        Finally
            ReadOnlySettings.LLGN = login
        End Try
    End Sub

End Class
