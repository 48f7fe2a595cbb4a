Imports System.IO
Imports System.Net.Http
Imports System.Threading
Imports CloudsLoginAPI.Enums

' The cloud logins (_CloudsLogins), the cloud explorer and the cloud export and import (ExportToCloud_Cls),
' run as the program runs them: Box through the apache2 WebDAV server of stubs/WebDav/start.sh (reached by
' the stand-in's dav.box.com), Dropbox, Cloudinary and Zoho through the stand-in (http_proxy/https_proxy).
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class CloudsTests

    Private DavUser, DavPass As String
    Private DropboxToken, CloudName, ZohoToken As String
    ''' <summary>The name the cloud gave the image uploaded to Cloudinary, with its format.</summary>
    Private CloudinaryImage As String
    ''' <summary>This test's own folder on the WebDAV share, holding a.png, b.jpg and notes.txt.</summary>
    Private DavFolder As String
    Private Shared ReadOnly UsedClouds As CloudsEnum() = {CloudsEnum.Box, CloudsEnum.Dropbox, CloudsEnum.Cloudinary, CloudsEnum.Yandex}

    Private Shared Function Png(w As Integer) As Byte()
        Using bmp As New System.Drawing.Bitmap(w, 3), ms As New MemoryStream()
            bmp.SetPixel(0, 0, System.Drawing.Color.Red)
            bmp.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
            Return ms.ToArray()
        End Using
    End Function

    ''' <summary>Runs the task to its end off the UI thread, so its continuations don't wait for this one.</summary>
    Private Shared Function Run(Of T)(work As Func(Of Task(Of T))) As T
        Return Task.Run(work).GetAwaiter().GetResult()
    End Function

    ''' <summary>Pumps the UI until the condition holds.</summary>
    Private Shared Sub WaitFor(condition As Func(Of Boolean), what As String)
        Dim until = Date.Now.AddSeconds(60)
        Do Until condition()
            If Date.Now > until Then Assert.Fail("Timed out waiting for " & what)
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' Drives the explorer that the next modal call opens: once its list shows the wanted names, act runs
    ''' on it (on the UI thread, inside the modal loop).
    ''' </summary>
    Private Shared Function WhenExplorerLists(names As String(), act As Action(Of _CloudExplorer)) As Windows.Forms.Timer
        Dim t As New Windows.Forms.Timer With {.Interval = 50}
        Dim until = Date.Now.AddSeconds(60)
        AddHandler t.Tick, Sub()
                               Dim ex = Application.OpenForms.OfType(Of _CloudExplorer)().FirstOrDefault()
                               If Date.Now > until Then
                                   t.Stop()
                                   ex?.Close()
                                   Return
                               End If
                               If ex Is Nothing OrElse Not ex.B_OK.Enabled Then Return
                               Dim shown = ex.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToList()
                               If Not names.All(Function(n) shown.Contains(n)) Then Return
                               t.Stop()
                               act(ex)
                           End Sub
        t.Start()
        Return t
    End Function

    Private Shared Sub Check(ex As _CloudExplorer, ParamArray names As String())
        For Each i As ListViewItem In ex.ListView1.Items
            i.Checked = names.Contains(i.Text)
        Next
    End Sub

    <OneTimeSetUp>
    Public Sub Clouds()
        DavUser = Environment.GetEnvironmentVariable("WEBDAV_USER")
        DavPass = Environment.GetEnvironmentVariable("WEBDAV_PASS")
        If String.IsNullOrEmpty(Environment.GetEnvironmentVariable("WEBDAV_SERVER")) Then Assert.Ignore("No WebDAV server: source stubs/WebDav/start.sh first.")
        If StartupForm Is Nothing Then StartupForm = New MainWindow()
        ' Box's WebDAV share gets a folder of its own with two images and a text.
        Dim box = PrireLor.WebDav.CloudDav.GetProvider(PrireLor.WebDav.CloudDav.ProvidersNameEnum.Box, DavUser, DavPass)
        Dim name = "t" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Run(Function() box.CreateNewFolder(PrireLor.WebDav.WClient.DAVbase, name))
        DavFolder = PrireLor.WebDav.WClient.DAVbase & name & "/"
        Run(Async Function()
                Await box.UploadFile(DavFolder, New MemoryStream(Png(4)), PrireLor.WebDav.WClient.UploadTypes.Stream, "a.png")
                Await box.UploadFile(DavFolder, New MemoryStream(Png(5)), PrireLor.WebDav.WClient.UploadTypes.Stream, "b.jpg")
                Await box.UploadFile(DavFolder, New MemoryStream(System.Text.Encoding.UTF8.GetBytes("notes")), PrireLor.WebDav.WClient.UploadTypes.Stream, "notes.txt")
                Return True
            End Function)
        ' A Dropbox account (its code from the authorize page) and a Cloudinary cloud, each holding one image.
        DropboxToken = Run(Async Function()
                               Using c As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False})
                                   Dim r = Await c.GetAsync("https://www.dropbox.com/oauth2/authorize?response_type=code&client_id=smfKey&redirect_uri=" & Uri.EscapeDataString("https://localhost/AuthDone"))
                                   Dim code = Web.HttpUtility.ParseQueryString(r.Headers.Location.Query)("code")
                                   Return (Await dropboxSDK.GeToken.from_code(code, "smfKey", "smfSecret", "https://localhost/AuthDone")).access_token
                               End Using
                           End Function)
        Run(Function() New dropboxSDK.DClient(DropboxToken, dropboxSDK.DClient.DestinationType.Dropbox).Upload2Me(New MemoryStream(Png(6)), "c.png", Nothing, CancellationToken.None))
        CloudName = "smf" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim cld As New CloudinarySDK.CClient(CloudName, "key1", "secret1")
        Run(Function() cld.Upload2Me(New MemoryStream(Png(7)), "d.png", Nothing, CancellationToken.None))
        CloudinaryImage = Run(Function() cld.ListAllFiles(CloudinarySDK.CdYutilities.ResourceTypeEnum.image)).resources.Single().public_id & ".png"
        ZohoToken = Run(Function() PrireLor.ZohoDocsSDK.GetToken.Get_GenerateAuthToken("u" & Guid.NewGuid().ToString("N").Substring(0, 8) & "@example.com", "secret"))
        Run(Function() New PrireLor.ZohoDocsSDK.ZClient(ZohoToken).Upload2Me(New MemoryStream(Png(9)), "z.png", Nothing, CancellationToken.None))
    End Sub

    Private LoginsBefore As LatestLogin

    <TearDown>
    Public Sub LoginsAsBefore()
        ReadOnlySettings.LLGN = LoginsBefore
    End Sub

    <SetUp>
    Public Sub NoStoredLogins()
        LoginsBefore = ReadOnlySettings.LLGN
        Run(Async Function()
                For Each cloud In UsedClouds
                    For Each row In Await ReadOnlySettings.CLoginAPI.GetLoginsList(cloud)
                        Await ReadOnlySettings.CLoginAPI.DeleteLogin(row)
                    Next
                Next
                Return True
            End Function)
    End Sub

    ''' <summary>Saves the three clouds' logins through the form, as the user does.</summary>
    Private Sub SaveThreeLogins()
        Using form As New _CloudsLogins()
            form.Show()
            WaitFor(Function() form.B_Save_Login_DETAILS.Enabled, "the form")
            form.T_Box_User.Text = DavUser
            form.T_Box_Pass.Text = DavPass
            form.T_Dropbox_Token.Text = DropboxToken
            form.T_Cloudinary_CloudName.Text = CloudName
            form.T_Cloudinary_APIKey.Text = "key1"
            form.T_Cloudinary_APISecret.Text = "secret1"
            form.B_Save_Login_DETAILS.PerformClick()
            WaitFor(Function() form.B_Save_Login_DETAILS.Enabled, "the save")
        End Using
    End Sub

    <Test>
    Public Sub SavedLoginsOfThreeClouds_AreStoredSelected_AndShownOnTheNextOpening()
        SaveThreeLogins()

        Dim box = Run(Function() ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsEnum.Box, "Selected"))
        Assert.AreEqual(DavPass, box.MaxDate.LoginDetails.Password)
        Assert.IsTrue(Run(Function() ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsEnum.Dropbox, "Selected")).NotNull)
        ' A cloud left empty is not stored.
        Assert.IsFalse(Run(Function() ReadOnlySettings.CLoginAPI.CheckIfTheresLogins(CloudsEnum.Yandex, "Selected")).NotNull)

        Using form As New _CloudsLogins()
            form.Show()
            WaitFor(Function() form.T_Cloudinary_APISecret.Text <> "", "the stored logins")
            Assert.AreEqual(DavUser, form.T_Box_User.Text)
            Assert.AreEqual(DavPass, form.T_Box_Pass.Text)
            Assert.AreEqual(DropboxToken, form.T_Dropbox_Token.Text)
            Assert.AreEqual(CloudName, form.T_Cloudinary_CloudName.Text)
            Assert.AreEqual("", form.T_Yandex_Token.Text)
        End Using
    End Sub

    <Test>
    Public Sub BoxLogin_RefusesAWrongPassword_ThenBrowsesTheShare_AndHandsTwoPickedImagesToTheCaller()
        Using form As New _CloudsLogins With {._GetOnlyTypes = _CloudExplorer.GetOnlyTypes.Images}
            form.Show()
            WaitFor(Function() form.B_Save_Login_DETAILS.Enabled, "the form")
            form.T_Box_User.Text = DavUser
            form.T_Box_Pass.Text = "wrong"
            Dim refused As String = Nothing
            Dim t = New Windows.Forms.Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   Dim ex = Application.OpenForms.OfType(Of _CloudExplorer)().FirstOrDefault()
                                   If ex Is Nothing OrElse Not ex.B_OK.Enabled Then Return
                                   t.Stop()
                                   refused = ex.L_Path.Text & "|" & ex.ListView1.Items.Count
                                   ex.B_Cancel.PerformClick()
                               End Sub
            t.Start()
            form.B_Box.PerformClick()
            StringAssert.Contains("401", refused)
            StringAssert.EndsWith("|0", refused)
            Assert.IsNull(form.ImagesStreamList)

            form.T_Box_Pass.Text = DavPass
            Dim folder = DavFolder.Split("/"c).Reverse().Skip(1).First()
            Dim offered As Integer = -1
            WhenExplorerLists({folder}, Sub(ex)
                                            Dim node = ex.ListView1.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = folder).Tag
                                            Dim opened = ex.OpenFolder(DirectCast(node, CloudItemNode))
                                            WhenExplorerLists({"a.png", "b.jpg"}, Sub(e2)
                                                                                      offered = e2.ListView1.Items.Count
                                                                                      Check(e2, "a.png", "b.jpg")
                                                                                      e2.B_OK.PerformClick()
                                                                                  End Sub)
                                        End Sub)
            form.B_Box.PerformClick()
            Assert.AreEqual(DialogResult.OK, form.DialogResult)
            ' The text is not an image, so it is not offered.
            Assert.AreEqual(2, offered)
            CollectionAssert.AreEqual({"a.png", "b.jpg"}, form.ImagesStreamList.Select(Function(i) i.ImageName))
            CollectionAssert.AreEqual(Png(4), form.ImagesStreamList(0).ImageStream.ToArray())
            CollectionAssert.AreEqual(Png(5), form.ImagesStreamList(1).ImageStream.ToArray())
        End Using
    End Sub

    <Test>
    Public Sub DropboxCloudinaryAndZohoLogins_BrowseTheirCloudsThroughTheStandIn()
        For Each cloud In {"Dropbox", "Cloudinary", "Zoho"}
            Using form As New _CloudsLogins()
                form.Show()
                WaitFor(Function() form.B_Save_Login_DETAILS.Enabled, "the form")
                form.T_Dropbox_Token.Text = DropboxToken
                form.T_Cloudinary_CloudName.Text = CloudName
                form.T_Cloudinary_APIKey.Text = "key1"
                form.T_Cloudinary_APISecret.Text = "secret1"
                form.T_Zoho_Token.Text = ZohoToken
                Dim wanted = If(cloud = "Dropbox", "c.png", If(cloud = "Cloudinary", CloudinaryImage, "z.png"))
                WhenExplorerLists({wanted}, Sub(ex)
                                                Check(ex, wanted)
                                                ex.B_OK.PerformClick()
                                            End Sub)
                Select Case cloud
                    Case "Dropbox" : form.B_Dropbox.PerformClick()
                    Case "Cloudinary" : form.B_Cloudinary.PerformClick()
                    Case Else : form.B_Zoho.PerformClick()
                End Select
                Assert.AreEqual(wanted, form.ImagesStreamList.Single().ImageName, cloud)
                Assert.AreEqual(If(cloud = "Dropbox", Png(6), If(cloud = "Cloudinary", Png(7), Png(9))), form.ImagesStreamList.Single().ImageStream.ToArray(), cloud)
            End Using
        Next
    End Sub

    <Test>
    Public Sub Export_PutsTheFileInEachLoggedInCloud_AndImportBringsItBack()
        SaveThreeLogins()
        ReadOnlySettings.LLGN = Run(Function() ReadOnlySettings.CLoginAPI.CheckForLastLogins())
        Dim name = "e" & Guid.NewGuid().ToString("N").Substring(0, 6) & ".png"
        For Each cloud In {ExportToCloud_Cls.CloudNameEnum.Box, ExportToCloud_Cls.CloudNameEnum.Dropbox, ExportToCloud_Cls.CloudNameEnum.Cloudinary}
            Dim reports As New List(Of ReportStatus)
            Assert.IsTrue(Run(Function() ExportToCloud_Cls.Export(New MemoryStream(Png(8)), name, cloud, New Progress(Of ReportStatus)(Sub(r) reports.Add(r)), CancellationToken.None)), cloud.ToString())
        Next
        Dim dav = Run(Function() PrireLor.WebDav.CloudDav.GetProvider(PrireLor.WebDav.CloudDav.ProvidersNameEnum.Box, DavUser, DavPass).List(PrireLor.WebDav.WClient.BasePath))
        Assert.IsTrue(dav.Any(Function(i) i.Name = name))
        Dim dbx = Run(Function() New dropboxSDK.DClient(DropboxToken, dropboxSDK.DClient.DestinationType.Dropbox).List.ListFolderContents("", False))
        Assert.IsTrue(dbx.entries.Any(Function(i) i.name = name))
        ' Cloudinary names the file itself: the image that is not the first one is the export.
        Dim cld = Run(Function() New CloudinarySDK.CClient(CloudName, "key1", "secret1").ListAllFiles(CloudinarySDK.CdYutilities.ResourceTypeEnum.image))
        Dim exported = cld.resources.Single(Function(i) i.public_id & ".png" <> CloudinaryImage)
        CollectionAssert.AreEqual(Png(8), Run(Function() New HttpClient().GetByteArrayAsync(exported.secure_url)))

        ' A login the cloud refuses: the WebDAV client's export throws the server's refusal.
        ReadOnlySettings.LLGN.Box_Pass = "wrong"
        Dim refused = Assert.Throws(Of PrireLor.WebDav.WebDavException)(Sub() Run(Function() ExportToCloud_Cls.Export(New MemoryStream(Png(8)), "x.png", ExportToCloud_Cls.CloudNameEnum.Box, New Progress(Of ReportStatus), CancellationToken.None)))
        Assert.AreEqual("Unauthorized", refused.Message)
        ReadOnlySettings.LLGN.Box_Pass = DavPass

        WhenExplorerLists({name}, Sub(ex)
                                      Check(ex, name)
                                      ex.B_OK.PerformClick()
                                  End Sub)
        Dim import = ExportToCloud_Cls.Import(ExportToCloud_Cls.CloudNameEnum.Box, _CloudExplorer.GetOnlyTypes.Images)
        WaitFor(Function() import.IsCompleted, "the import")
        Assert.AreEqual(name, import.Result.Single().ImageName)
        CollectionAssert.AreEqual(Png(8), import.Result.Single().ImageStream.ToArray())
    End Sub

    <Test>
    Public Sub AllwayCloudAndHostrExports_StoreTheFile_AndReportTheRefusalOfABadLogin()
        Dim token = Run(Async Function()
                            Using c As New HttpClient()
                                Dim r = Await c.PostAsync("https://api.allwaycloud.com/v1/token", New FormUrlEncodedContent({New KeyValuePair(Of String, String)("username", "u"), New KeyValuePair(Of String, String)("password", "p")}))
                                Return Newtonsoft.Json.Linq.JObject.Parse(Await r.Content.ReadAsStringAsync())("access_token").ToString()
                            End Using
                        End Function)
        Dim hostrUser = "u" & Guid.NewGuid().ToString("N").Substring(0, 6) & "@example.com"
        Run(Function() New HttpClient().PostAsync("https://api.hostr.co/user", New FormUrlEncodedContent({New KeyValuePair(Of String, String)("email", hostrUser), New KeyValuePair(Of String, String)("password", "pw")})))
        ReadOnlySettings.LLGN = New LatestLogin With {.AllwayCloud_Token = token, .Hostr_Username = hostrUser, .Hostr_Password = "pw"}

        For Each cloud In {ExportToCloud_Cls.CloudNameEnum.AllwayCloud, ExportToCloud_Cls.CloudNameEnum.Hostr, ExportToCloud_Cls.CloudNameEnum.RGHost}
            Dim reports As New Concurrent.ConcurrentQueue(Of ReportStatus)
            Assert.IsTrue(Run(Function() ExportToCloud_Cls.Export(New MemoryStream(System.Text.Encoding.UTF8.GetBytes("to " & cloud.ToString())), "f.txt", cloud, New SyncReports(AddressOf reports.Enqueue), CancellationToken.None)), cloud.ToString())
            ' The closing report holds the stored file's link, which serves it back.
            WaitFor(Function() reports.Any(Function(r) r.TextStatus.StartsWith("https://")), "the report of " & cloud.ToString())
            Dim link = reports.First(Function(r) r.TextStatus.StartsWith("https://")).TextStatus
            Dim served = Run(Function() New HttpClient().GetStringAsync(link))
            Assert.AreEqual("to " & cloud.ToString(), served)
        Next

        ReadOnlySettings.LLGN.AllwayCloud_Token = "not-issued"
        ReadOnlySettings.LLGN.Hostr_Password = "wrong"
        For Each cloud In {ExportToCloud_Cls.CloudNameEnum.AllwayCloud, ExportToCloud_Cls.CloudNameEnum.Hostr}
            Dim reports As New Concurrent.ConcurrentQueue(Of ReportStatus)
            Assert.IsFalse(Run(Function() ExportToCloud_Cls.Export(New MemoryStream({1}), "f.txt", cloud, New SyncReports(AddressOf reports.Enqueue), CancellationToken.None)), cloud.ToString())
            Dim message = If(cloud = ExportToCloud_Cls.CloudNameEnum.Hostr, "Invalid login details", "The access token is missing or not valid.")
            WaitFor(Function() reports.Any(Function(r) r.TextStatus = message), "the refusal of " & cloud.ToString())
        Next
    End Sub

    ''' <summary>Takes each report as it comes, on the thread that sends it.</summary>
    Private Class SyncReports
        Implements IProgress(Of ReportStatus)
        Private ReadOnly Take As Action(Of ReportStatus)
        Sub New(take As Action(Of ReportStatus))
            Me.Take = take
        End Sub
        Public Sub Report(value As ReportStatus) Implements IProgress(Of ReportStatus).Report
            Take(value)
        End Sub
    End Class

End Class
