Imports System.IO
Imports System.Net.Http
Imports System.Reflection
Imports SQLite

' The settings screen (_Opations) and the settings files it writes. The proxy and key jobs go through the
' stand-in web services (http_proxy/https_proxy set by test.sh).
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class SettingsTests

    Private Shared ReadOnly SettingsFolder As String = Path.Combine(Application.StartupPath, "Settings")

    Private Shared Function StoredOptions() As OptionsTable
        Using db As New SQLiteConnection(Path.Combine(SettingsFolder, "Wtoolkit.db3"), True)
            Return db.Find(Of OptionsTable)(1)
        End Using
    End Function

    ''' <summary>Lets the form's async handlers run until done holds (at most 20 s).</summary>
    Private Shared Sub WaitFor(done As Func(Of Boolean))
        Dim until = Date.Now.AddSeconds(20)
        While Not done() AndAlso Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Assert.IsTrue(done(), "timed out")
    End Sub

    Private Shared Sub ClickTextboxButton(box As Control)
        Dim button As Control = box.Controls.Cast(Of Control)().First(Function(c) c.GetType().Name = "ButtonPart")
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(button, {EventArgs.Empty})
    End Sub

    ''' <summary>Brings up the tab that holds the control, as a user does before clicking it.</summary>
    Private Shared Sub ShowTabOf(c As Control)
        While Not TypeOf c Is TabPage
            c = c.Parent
        End While
        DirectCast(c.Parent, TabControl).SelectedTab = DirectCast(c, TabPage)
    End Sub

    ''' <summary>The body of the notification shown last, which is then closed.</summary>
    Private Shared Function NotificationText() As String
        Dim shown As Form = Nothing
        WaitFor(Function()
                    shown = Application.OpenForms.OfType(Of Notifications.Notification)().LastOrDefault()
                    Return shown IsNot Nothing
                End Function)
        Dim text = String.Join(" ", shown.Controls.OfType(Of Label)().Select(Function(l) l.Text))
        shown.Close()
        Return text
    End Function

    <Test>
    Public Sub ReadingTheSettingsOnAFreshMachine_MakesTheSettingsFilesWithRow1()
        ' The files ReadOnlySettings reads are taken away (their pooled connections closed first).
        For Each name In {"Wtoolkit.db3", "ImageManipulation.db3", "CLogins.db3"}
            Dim file = Path.Combine(SettingsFolder, name)
            Task.Run(Function() New SQLiteAsyncConnection(file, True).CloseAsync()).Wait()
            IO.File.Delete(file)
        Next
        ' ReadOnlySettings reads the files once, in its initialisers: run them again on the fresh folder.
        GetType(OptionsTable).Assembly.GetType("SocialMedia_Factory.ReadOnlySettings").TypeInitializer.Invoke(Nothing, Nothing)
        Assert.AreEqual(1, ReadOnlySettings.RO_Seting.ID)
        Assert.AreEqual(1, ReadOnlySettings.RO_ImageManipulation.ID)

        Using db As New SQLiteConnection(Path.Combine(SettingsFolder, "Wtoolkit.db3"), True)
            Assert.AreEqual(1, db.Table(Of OptionsTable).Count())
            Assert.IsNotNull(db.Find(Of OptionsTable)(1))
        End Using
        Using db As New SQLiteConnection(Path.Combine(SettingsFolder, "ImageManipulation.db3"), True)
            Assert.IsNotNull(db.Find(Of ImageManipulationCls)(1))
        End Using
        Using db As New SQLiteConnection(Path.Combine(SettingsFolder, "CLogins.db3"), True)
            Assert.IsNotEmpty(db.GetTableInfo(db.GetMapping(Of CloudsLoginAPI.Enums.CloudsLoginTB)().TableName))
        End Using
    End Sub

    <Test>
    Public Sub OpeningSettings_ShowsTheStoredValuesTabImagesAndAdapters()
        Task.Run(Async Function()
                     Await ISisFunctions.FuncCore.SaveSetting(Enums.SettingsEnum.PasteeeToken, "stored-token")
                     Await ISisFunctions.FuncCore.SaveSetting(Enums.SettingsEnum.ProxyIP, "10.1.2.3")
                 End Function).Wait()
        Using form As New _Opations
            form.Show()
            Assert.AreEqual("stored-token", form.T_PasteeeToken.Text)
            Assert.AreEqual("10.1.2.3", form.T_proxyIP.Text)
            Assert.AreEqual(8, form.ImageList1.Images.Count)
            Assert.AreEqual(5, form.ImageList2.Images.Count)
            Assert.AreEqual(New NetworkMonitor().Adapters.Length, form.CB_Adapters.Items.Count)
            Assert.AreEqual(3, form.CBox_ProxyProviders.Items.Count)
        End Using
    End Sub

    <Test>
    Public Sub TogglingTheProxy_TheUploadersProxyConfigFollows()
        Dim url = "https://checkerproxy.net/api/raw_server/127.0.0.1/1"
        Using form As New _Opations
            form.Show()
            ShowTabOf(form.P_Proxy)
            form.T_proxyIP.Text = "127.0.0.1"
            form.T_proxyPort.Text = "1"
            form.Togle_UseProxy.Checked = True
            Assert.IsTrue(form.P_Proxy.Visible)
            WaitFor(Function() ReadOnlySettings.RO_Seting.ProxyUse AndAlso ReadOnlySettings.RO_Seting.ProxyPort = "1")
            ' As the uploaders build it: through the dead proxy in the fields, the download fails.
            Dim proxy As New ProxyConfig With {.SetProxi = ReadOnlySettings.RO_Seting.ProxyUse, .ProxiIP = ReadOnlySettings.RO_Seting.ProxyIP, .ProxiPort = ReadOnlySettings.RO_Seting.ProxyPort}
            Assert.Catch(Sub() Task.Run(Function() ISisFunctions.FuncCore.GET_DownloadFileAsStream(url, Nothing, proxy, 1, Nothing)).Wait())
            Assert.IsTrue(StoredOptions().ProxyUse)

            form.Togle_UseProxy.Checked = False
            Assert.IsFalse(form.P_Proxy.Visible)
            WaitFor(Function() Not ReadOnlySettings.RO_Seting.ProxyUse)
            proxy = New ProxyConfig With {.SetProxi = ReadOnlySettings.RO_Seting.ProxyUse, .ProxiIP = ReadOnlySettings.RO_Seting.ProxyIP, .ProxiPort = ReadOnlySettings.RO_Seting.ProxyPort}
            Assert.Greater(Task.Run(Function() ISisFunctions.FuncCore.GET_DownloadFileAsStream(url, Nothing, proxy, 1, Nothing)).Result.Length, 0)
            Assert.IsFalse(StoredOptions().ProxyUse)
        End Using
    End Sub

    <Test>
    Public Sub CheckingTheProxy_TellsLiveFromDead_AndABadAddress()
        ' The stand-in is itself a proxy on the port of http_proxy: it is live; port 1 is not.
        Dim standInPort = New Uri(Environment.GetEnvironmentVariable("http_proxy")).Port.ToString()
        Using form As New _Opations
            form.Show()
            ShowTabOf(form.P_Proxy)
            form.Togle_UseProxy.Checked = True
            form.T_proxyIP.Text = "127.0.0.1"
            form.T_proxyPort.Text = standInPort
            form.B_CheckProxyLiveOrDead.PerformClick()
            StringAssert.Contains("Live", NotificationText())
            form.T_proxyPort.Text = "1"
            form.B_CheckProxyLiveOrDead.PerformClick()
            StringAssert.Contains("Dead", NotificationText())
            form.T_proxyIP.Text = "300.1.1"
            form.B_CheckProxyLiveOrDead.PerformClick()
            StringAssert.Contains("Invalid proxy address", NotificationText())
        End Using
    End Sub

    <Test>
    Public Sub GettingAProxyIP_FillsTheFieldsFromThePickedServer()
        Using form As New _Opations
            form.Show()
            ShowTabOf(form.P_Proxy)
            form.Togle_UseProxy.Checked = True
            form.T_proxyIP.Text = ""
            form.CBox_ProxyProviders.SelectedIndex = 0
            form.B_GetProxyIP.PerformClick()
            WaitFor(Function() form.T_proxyIP.Text <> "")
            Dim first = form.T_proxyIP.Text & ":" & form.T_proxyPort.Text
            form.B_GetProxyIP.PerformClick()
            WaitFor(Function() form.T_proxyIP.Text & ":" & form.T_proxyPort.Text <> first)
            Dim parsed As Net.IPAddress = Nothing
            Assert.IsTrue(Net.IPAddress.TryParse(form.T_proxyIP.Text, parsed))

            form.T_proxyIP.Text = ""
            form.CBox_ProxyProviders.SelectedIndex = 2
            form.B_GetProxyIP.PerformClick()
            WaitFor(Function() form.T_proxyIP.Text <> "")
            StringAssert.StartsWith("11.", form.T_proxyIP.Text) ' the stand-in's US list
            WaitFor(Function() ReadOnlySettings.RO_Seting.ProxyServers = Enums.ProxyServersEnum.ProxyListDownload)
            Assert.AreEqual(CInt(Enums.ProxyServersEnum.ProxyListDownload), StoredOptions().ProxyServers)
        End Using
    End Sub

    <Test>
    Public Sub EnteringTheKeys_StoresThem_AndTheClientsUseThem()
        Dim pasteKey As String
        Using c As New HttpClient
            Dim form As New FormUrlEncodedContent(New Dictionary(Of String, String) From {{"username", "u" & Guid.NewGuid().ToString("N")}, {"password", "pw"}})
            pasteKey = CStr(Newtonsoft.Json.Linq.JObject.Parse(Task.Run(Async Function() Await (Await c.PostAsync("https://api.paste.ee/v1/users/authenticate", form)).Content.ReadAsStringAsync()).Result)("key"))
        End Using
        Using form As New _Opations
            form.Show()
            form.T_PasteeeToken.Text = "not-a-key"
            ClickTextboxButton(form.T_PasteeeToken)
            WaitFor(Function() ReadOnlySettings.RO_Seting.PasteeeToken = "not-a-key")
            Assert.IsNull(Task.Run(Function() New PasteeeSDK.PClient(ReadOnlySettings.RO_Seting.PasteeeToken).SubmitNewPaste("x", PasteeeSDK.PClient.SentType.string, Nothing)).Result)

            form.T_PasteeeToken.Text = pasteKey
            form.T_VgyUserKey.Text = "vgy-key"
            form.T_RebrandlyAPIKey.Text = "rebrandly-key"
            form.T_TinyCCLoginName.Text = "tiny-user"
            form.T_TinyCCAPIKEY.Text = "tiny-key"
            For Each box In {form.T_PasteeeToken, form.T_VgyUserKey, form.T_RebrandlyAPIKey, form.T_TinyCCAPIKEY}
                ClickTextboxButton(box)
            Next
            WaitFor(Function() ReadOnlySettings.RO_Seting.TinyCCAPIKEY = "tiny-key" AndAlso ReadOnlySettings.RO_Seting.PasteeeToken = pasteKey)
        End Using

        Dim stored = StoredOptions()
        Assert.AreEqual({pasteKey, "vgy-key", "rebrandly-key", "tiny-user", "tiny-key"}, {stored.PasteeeToken, stored.VgyUserKey, stored.RebrandlyAPIKey, stored.TinyCCLoginName, stored.TinyCCAPIKEY})
        Dim s = ReadOnlySettings.RO_Seting
        Assert.IsTrue(Task.Run(Function() New PasteeeSDK.PClient(s.PasteeeToken).SubmitNewPaste("pasted", PasteeeSDK.PClient.SentType.string, Nothing)).Result.success)
        StringAssert.Contains("rebrand.ly/", Task.Run(Function() ReadOnlySettings.SHSDK.Shorten("https://example.org/r", ShortenSDK.SClient.ShortenEnum.Rebrandly, RebrandlyAPIkey:=s.RebrandlyAPIKey)).Result)
        StringAssert.Contains("tiny.cc/", Task.Run(Function() ReadOnlySettings.SHSDK.Shorten("https://example.org/t", ShortenSDK.SClient.ShortenEnum.TinyCC, TinyCCAPIKey:=s.TinyCCAPIKEY, TinyCCLoginName:=s.TinyCCLoginName)).Result)
    End Sub

    <Test>
    Public Sub PickingAnAdapter_TheMeterShowsItsFigures_AndTheChoiceIsKept()
        Using form As New _Opations
            form.Show()
            ShowTabOf(form.CB_Adapters)
            form.Switch_IntrntSped.Checked = True
            Assert.IsTrue(form.CB_Adapters.Visible)
            Assert.Greater(form.CB_Adapters.Items.Count, 1)
            For Each index In {1, 0}
                form.T_download.Text = ""
                form.CB_Adapters.SelectedIndex = index
                WaitFor(Function() form.T_download.Text.EndsWith("/s") AndAlso form.T_upload.Text.EndsWith("/s"))
                WaitFor(Function() ReadOnlySettings.RO_Seting.SpeedMeterSelectedAdapter = index)
                Assert.AreEqual(index, StoredOptions().SpeedMeterSelectedAdapter)
            Next
        End Using
    End Sub

End Class
