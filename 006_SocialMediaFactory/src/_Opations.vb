' Shows and stores the program's settings for the proxy, several link and paste services, and a
' network speed meter. Load copies the stored values from RO_Seting into the controls. The event
' handlers then write changes back through FuncCore.SaveSetting, one setting per awaited call.
' Several handlers compare the control with RO_Seting first, so the events raised while Load fills
' the controls store nothing. The speed meter's NetworkMonitor and adapter array are Shared, so
' every instance of the form uses the ones made on the first Load, and SpeedMeterTimer reads
' speeds from the adapter that CB_Adapters points at.
Imports System.Threading
Imports System.Net.Http
Imports Newtonsoft.Json
Imports System.ComponentModel
Imports System.Net.Mail
Imports System.Drawing.Imaging
Imports System.Net.Sockets
Imports InternetSpeed

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class _Opations
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each service has a collapsible panel, a button and its text fields; WithEvents lets the
    ''' Handles clauses below bind to these controls.
    ''' </summary>
    Friend WithEvents B_Dropbox As Button
    Friend WithEvents T_Dropbox_Token As TextboxButton
    Friend WithEvents P_Mediafire As ExpandCollapsePanel
    Friend WithEvents B_Mediafire As Button
    Friend WithEvents T_Mediafire_Pass As TextboxButton
    Friend WithEvents T_Mediafire_User As TextboxButton
    Friend WithEvents P_Yandex As ExpandCollapsePanel
    Friend WithEvents B_Yandex As Button
    Friend WithEvents T_Yandex_Token As TextboxButton
    Friend WithEvents P_Zoho As ExpandCollapsePanel
    Friend WithEvents B_Zoho As Button
    Friend WithEvents T_Zoho_Token As TextboxButton
    Friend WithEvents P_pCloud As ExpandCollapsePanel
    Friend WithEvents B_pCloud As Button
    Friend WithEvents T_Pcloud_Pass As TextboxButton
    Friend WithEvents T_Pcloud_User As TextboxButton
    Friend WithEvents P_Solnenex As ExpandCollapsePanel
    Friend WithEvents T_Solnenex_Room As TextboxButton
    Friend WithEvents B_Solnenex As Button
    Friend WithEvents T_Solnenex_Pass As TextboxButton
    Friend WithEvents T_Solnenex_User As TextboxButton
    Friend WithEvents P_Box As ExpandCollapsePanel
    Friend WithEvents B_Box As Button
    Friend WithEvents T_Box_Pass As TextboxButton
    Friend WithEvents T_Box_User As TextboxButton
    Friend WithEvents P_Koofr As ExpandCollapsePanel
    Friend WithEvents B_Koofr As Button
    Friend WithEvents T_Koofr_Pass As TextboxButton
    Friend WithEvents T_Koofr_User As TextboxButton
    Friend WithEvents P_CloudMe As ExpandCollapsePanel
    Friend WithEvents B_CloudMe As Button
    Friend WithEvents T_CloudMe_Pass As TextboxButton
    Friend WithEvents T_CloudMe_User As TextboxButton
    Friend WithEvents P_4Shared As ExpandCollapsePanel
    Friend WithEvents B_4Shared As Button
    Friend WithEvents T_4Shared_Pass As TextboxButton
    Friend WithEvents T_4Shared_User As TextboxButton
    Friend WithEvents P_SmartFile As ExpandCollapsePanel
    Friend WithEvents B_SmartFile As Button
    Friend WithEvents T_SmartFile_Pass As TextboxButton
    Friend WithEvents T_SmartFile_User As TextboxButton
    Friend WithEvents P_HiDrive As ExpandCollapsePanel
    Friend WithEvents B_HiDrive As Button
    Friend WithEvents T_HiDrive_Pass As TextboxButton
    Friend WithEvents T_HiDrive_User As TextboxButton
    Friend WithEvents P_DriveOnWeb As ExpandCollapsePanel
    Friend WithEvents B_DriveOnWeb As Button
    Friend WithEvents T_DriveOnWeb_Pass As TextboxButton
    Friend WithEvents T_DriveOnWeb_User As TextboxButton
    Friend WithEvents P_PowerFolder As ExpandCollapsePanel
    Friend WithEvents B_PowerFolder As Button
    Friend WithEvents T_PowerFolder_Pass As TextboxButton
    Friend WithEvents T_PowerFolder_User As TextboxButton
    Friend WithEvents P_OpenDrive As ExpandCollapsePanel
    Friend WithEvents B_OpenDrive As Button
    Friend WithEvents T_OpenDrive_Pass As TextboxButton
    Friend WithEvents T_OpenDrive_User As TextboxButton
    Friend WithEvents P_OwnDrive As ExpandCollapsePanel
    Friend WithEvents B_OwnDrive As Button
    Friend WithEvents T_OwnDrive_Pass As TextboxButton
    Friend WithEvents T_OwnDrive_User As TextboxButton
    Friend WithEvents P_MagentaCLOUD As ExpandCollapsePanel
    Friend WithEvents B_MagentaCLOUD As Button
    Friend WithEvents T_MagentaCLOUD_Pass As TextboxButton
    Friend WithEvents T_MagentaCLOUD_User As TextboxButton
    Friend WithEvents P_StorageMadeEasy As ExpandCollapsePanel
    Friend WithEvents B_StorageMadeEasy As Button
    Friend WithEvents T_StorageMadeEasy_Pass As TextboxButton
    Friend WithEvents T_StorageMadeEasy_User As TextboxButton
    Friend WithEvents P_MyDrive As ExpandCollapsePanel
    Friend WithEvents B_MyDrive As Button
    Friend WithEvents T_MyDrive_Pass As TextboxButton
    Friend WithEvents T_MyDrive_User As TextboxButton
    Friend WithEvents P_SwissDisk As ExpandCollapsePanel
    Friend WithEvents B_SwissDisk As Button
    Friend WithEvents T_SwissDisk_Pass As TextboxButton
    Friend WithEvents T_SwissDisk_User As TextboxButton
    Friend WithEvents P_Woelkli As ExpandCollapsePanel
    Friend WithEvents B_Woelkli As Button
    Friend WithEvents T_Woelkli_Pass As TextboxButton
    Friend WithEvents T_Woelkli_User As TextboxButton
    Friend WithEvents P_Zaclys As ExpandCollapsePanel
    Friend WithEvents B_Zaclys As Button
    Friend WithEvents T_Zaclys_Pass As TextboxButton
    Friend WithEvents T_Zaclys_User As TextboxButton
    Friend WithEvents P_oCloud As ExpandCollapsePanel
    Friend WithEvents B_oCloud As Button
    Friend WithEvents T_oCloud_Pass As TextboxButton
    Friend WithEvents T_oCloud_User As TextboxButton
    Friend WithEvents P_Filesfm As ExpandCollapsePanel
    Friend WithEvents B_Filesfm As Button
    Friend WithEvents T_Filesfm_Pass As TextboxButton
    Friend WithEvents T_Filesfm_User As TextboxButton
    Friend WithEvents P_PicturePush As ExpandCollapsePanel
    Friend WithEvents B_PicturePush As Button
    Friend WithEvents T_PicturePush_Pass As TextboxButton
    Friend WithEvents T_PicturePush_User As TextboxButton
    Friend WithEvents P_TeraCloud As ExpandCollapsePanel
    Friend WithEvents B_TeraCloud As Button
    Friend WithEvents T_TeraCloud_Pass As TextboxButton
    Friend WithEvents T_TeraCloud_User As TextboxButton
    Friend WithEvents P_Cloudinary As ExpandCollapsePanel
    Friend WithEvents T_Cloudinary_APISecret As TextboxButton
    Friend WithEvents B_Cloudinary As Button
    Friend WithEvents T_Cloudinary_APIKey As TextboxButton
    Friend WithEvents T_Cloudinary_CloudName As TextboxButton
    Friend WithEvents P_AllwayCloud As ExpandCollapsePanel
    Friend WithEvents B_AllwayCloud As Button
    Friend WithEvents T_AllwayCloud_Pass As TextboxButton
    Friend WithEvents T_AllwayCloud_User As TextboxButton
    Friend WithEvents P_AllSync As ExpandCollapsePanel
    Friend WithEvents B_AllSync As Button
    Friend WithEvents T_AllSync_Pass As TextboxButton
    Friend WithEvents T_AllSync_User As TextboxButton
    Friend WithEvents P_UpThere As ExpandCollapsePanel
    Friend WithEvents B_UpThere As Button
    Friend WithEvents T_UpThere_Pass As TextboxButton
    Friend WithEvents T_UpThere_User As TextboxButton
    Friend WithEvents P_Hostr As ExpandCollapsePanel
    Friend WithEvents Button3 As Button
    Friend WithEvents T_Hostr_Pass As TextboxButton
    Friend WithEvents T_Hostr_User As TextboxButton
    Friend WithEvents P_RGHost As ExpandCollapsePanel
    Friend WithEvents Button1 As Button
    Friend WithEvents T_RGHost_APIKey As TextboxButton
    Friend WithEvents P_Gett As ExpandCollapsePanel
    Friend WithEvents Button2 As Button
    Friend WithEvents T_Gett_Pass As TextboxButton
    Friend WithEvents T_Gett_User As TextboxButton
    Friend WithEvents ExpandCollapsePanel1 As ExpandCollapsePanel
    Friend WithEvents Button4 As Button
    Friend WithEvents TextboxButton1 As TextboxButton
    Friend WithEvents TextboxButton2 As TextboxButton
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents CB_NotificationsEnabled As ascCheckBox
    Friend WithEvents Switch_IntrntSped As ascCheckBox
    Friend WithEvents TabPage12 As TabPage
    Friend WithEvents GroupBoxWithTitle9 As GroupBoxWithTitle
    Friend WithEvents CB_FileServers As FlatComboBox
    Friend WithEvents Label20 As Label

    ''' <summary>
    ''' Shared, so both are made once on the first Load and then reused. CB_Adapters is filled from
    ''' this same array, so item i of the box is adapters(i), and the handlers rely on that.
    ''' </summary>
    Private Shared adapters As NetworkAdapter()
    Private Shared monitor As NetworkMonitor

    ''' <summary>
    ''' The servers B_GetProxyIP asks for a proxy (those 005 has a client for), in the order of
    ''' CBox_ProxyProviders.
    ''' </summary>
    Private Shared ReadOnly ProxyProviders As Enums.ProxyServersEnum() = {Enums.ProxyServersEnum.GimmeProxy, Enums.ProxyServersEnum.GetProxyList, Enums.ProxyServersEnum.ProxyListDownload}

    ''' <summary>
    ''' Setting Checked and SelectedIndex here raises their changed events. The handlers below see
    ''' that the values equal RO_Seting and skip saving, but the adapter handler still starts
    ''' monitoring.
    ''' </summary>
    Private Sub _Opations_Load(sender As Object, e As EventArgs) Handles Me.Load
        T_proxyIP.Text = RO_Seting.ProxyIP
        T_proxyPort.Text = RO_Seting.ProxyPort
        Togle_UseProxy.Checked = RO_Seting.ProxyUse
        CBox_ProxyProviders.Items.AddRange(ProxyProviders.Select(Function(p) CObj(p.ToString())).ToArray())
        ' IndexOf gives -1 when the stored ProxyServers is not in ProxyProviders, and Math.Max
        ' turns that into 0. So a stored GetProxyList selects index 1, and a value outside the
        ' list selects GimmeProxy.
        CBox_ProxyProviders.SelectedIndex = Math.Max(0, Array.IndexOf(ProxyProviders, CType(RO_Seting.ProxyServers, Enums.ProxyServersEnum)))

        T_VgyUserKey.Text = RO_Seting.VgyUserKey
        T_PasteeeToken.Text = RO_Seting.PasteeeToken
        T_RebrandlyAPIKey.Text = RO_Seting.RebrandlyAPIKey
        T_TinyCCAPIKEY.Text = RO_Seting.TinyCCAPIKEY
        T_TinyCCLoginName.Text = RO_Seting.TinyCCLoginName

        ' Only the first Load of any instance builds the monitor and takes its adapter list; later
        ' loads skip this.
        If monitor Is Nothing Then
            monitor = New NetworkMonitor
            adapters = monitor.Adapters
        End If
        Switch_IntrntSped.Checked = RO_Seting.SpeedMeterEnabled
        ' The adapter objects themselves are the items, so the box shows whatever text each object
        ' gives for itself.
        CB_Adapters.Items.AddRange(adapters)
        ' A stored index at or past the end of the list, such as 3 with two adapters, leaves
        ' nothing selected. Then no monitoring starts and the timer is not started.
        If RO_Seting.SpeedMeterSelectedAdapter < adapters.Length Then CB_Adapters.SelectedIndex = RO_Seting.SpeedMeterSelectedAdapter
    End Sub

    ''' <summary>
    ''' Shows a result in the program's notification window, as its settings say.
    ''' </summary>
    Private Sub Notify(Title As String, Body As String)
        ' A stored duration of 0 is passed on as -1, and any other value is passed unchanged: 0
        ' becomes -1, while 5000 stays 5000.
        Dim Notfy As New Notifications.Notification(Title, Body,
                                                    If(RO_Seting.NotificationDuration.Equals(0), -1, RO_Seting.NotificationDuration),
                                                    RO_Seting.NotificationAnimation, RO_Seting.NotificationDirection, Nothing)
        Notfy.Show()
    End Sub

    ''' <summary>
    ''' The proxy in the fields is used by the uploaders (their ProxyConfig comes from RO_Seting)
    ''' while the toggle is on.
    ''' </summary>
    Private Async Sub Togle_UseProxy_CheckedChanged(sender As Object, e As EventArgs) Handles Togle_UseProxy.CheckedChanged
        ' The proxy fields show only while the toggle is on, whether or not anything is saved
        ' below.
        P_Proxy.Visible = Togle_UseProxy.Checked
        ' Opening the form sets the stored state: nothing to store then.
        If Togle_UseProxy.Checked = RO_Seting.ProxyUse Then Exit Sub
        ' The IP and port fields are stored only when the toggle changes, together with the new
        ' state and in this order. Editing the fields while the toggle stays as it is stores
        ' nothing.
        Await FuncCore.SaveSetting(Enums.SettingsEnum.ProxyIP, T_proxyIP.Text)
        Await FuncCore.SaveSetting(Enums.SettingsEnum.ProxyPort, T_proxyPort.Text)
        Await FuncCore.SaveSetting(Enums.SettingsEnum.ProxyUse, Togle_UseProxy.Checked)
    End Sub

    ''' <summary>
    ''' Asks checkerproxy.net whether the proxy in the fields answers.
    ''' </summary>
    Private Async Sub B_CheckProxyLiveOrDead_Click(sender As Object, e As EventArgs) Handles B_CheckProxyLiveOrDead.Click
        ' Built once before the call, so the catch block can also use it as the notification
        ' title.
        Dim proxy As String = T_proxyIP.Text & ":" & T_proxyPort.Text
        ProgressIndicator1.Start()
        Try
            Dim check = Await SolriRio.ProxyCheck.checkProxy(T_proxyIP.Text, T_proxyPort.Text)
            ' When the answer has no _1852824918 entry, the JSON message from the response is
            ' shown instead of a live or dead result.
            If check._1852824918 Is Nothing Then
                Notify("Proxy " & proxy, CStr(check.JSON("message")))
            ElseIf check._1852824918.proxy = "yes" Then
                Notify("Proxy " & proxy, "Live (" & check._1852824918.type & ")")
            Else
                Notify("Proxy " & proxy, "Dead")
            End If
        Catch ex As Exception
            ' Any failure during the check, such as a network error, becomes a notification.
            ' Finally stops the indicator on every path.
            Notify("Proxy " & proxy, ex.Message)
        Finally
            ProgressIndicator1.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' Gets a proxy from the server picked in CBox_ProxyProviders and shows its IP and port.
    ''' </summary>
    Private Async Sub B_GetProxyIP_Click(sender As Object, e As EventArgs) Handles B_GetProxyIP.Click
        ' SelectedIndex is -1 when nothing is picked, and Math.Max maps that to the first
        ' provider, GimmeProxy.
        Dim server As Enums.ProxyServersEnum = ProxyProviders(Math.Max(0, CBox_ProxyProviders.SelectedIndex))
        Dim ip As String = Nothing, port As String = Nothing
        ProgressIndicator1.Start()
        Try
            ' Each provider's client returns its own result type, so each case copies ip and port
            ' into the shared locals.
            Select Case server
                Case Enums.ProxyServersEnum.GimmeProxy
                    Dim p = Await SolriRio.GimmeProxy.GET_ProxyFromGimmeProxy()
                    ip = p.ip : port = p.port
                Case Enums.ProxyServersEnum.GetProxyList
                    Dim p = Await SolriRio.GetProxyList.GET_ProxyFromGetProxyList()
                    ' CStr turns this provider's port into the text the field needs.
                    ip = p.ip : port = CStr(p.port)
                Case Enums.ProxyServersEnum.ProxyListDownload
                    ' Asks for the US http list and keeps only its first entry. FirstOrDefault
                    ' gives Nothing when the list is empty.
                    Dim p = (Await SolriRio.ProxyListDownload.ProxyListDownload(SolriRio.Enum.EnumProxyProvider.US, SolriRio.Enum.EnumProxyType.http)).FirstOrDefault()
                    ' In a single-line If, both colon-separated assignments run only when p is not
                    ' Nothing. Otherwise ip stays Nothing and the check below reports it.
                    If p IsNot Nothing Then ip = p.ip : port = p.port
            End Select
            ' An empty or missing IP leaves the fields as they were, and the provider is not
            ' stored.
            If String.IsNullOrEmpty(ip) Then
                Notify(server.ToString(), "No proxy was given.")
            Else
                T_proxyIP.Text = ip
                T_proxyPort.Text = port
                ' Only the chosen provider is stored here. The IP and port in the fields are
                ' stored when Togle_UseProxy changes.
                Await FuncCore.SaveSetting(Enums.SettingsEnum.ProxyServers, server)
            End If
        Catch ex As Exception
            Notify(server.ToString(), ex.Message)
        Finally
            ProgressIndicator1.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' The speed meter's adapters and figures show while it is on.
    ''' </summary>
    Private Async Sub Switch_IntrntSped_CheckedChanged(sender As Object, e As EventArgs) Handles Switch_IntrntSped.CheckedChanged
        ' The group is shown or hidden on every change, but the setting is written only when it
        ' differs from the stored value.
        G_IntrntSped.Visible = Switch_IntrntSped.Checked
        If Switch_IntrntSped.Checked <> RO_Seting.SpeedMeterEnabled Then Await FuncCore.SaveSetting(Enums.SettingsEnum.SpeedMeterEnabled, Switch_IntrntSped.Checked)
    End Sub

    ''' <summary>
    ''' Watches the picked adapter; SpeedMeterTimer shows its speeds.
    ''' </summary>
    Private Async Sub CB_Adapters_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_Adapters.SelectedIndexChanged
        ' The selection is -1 when the box is cleared, and there is then no adapter to watch.
        If CB_Adapters.SelectedIndex < 0 Then Exit Sub
        ' Stopping first means the monitor watches only the newly picked adapter, not both.
        monitor.StopMonitoring()
        monitor.StartMonitoring(adapters(CB_Adapters.SelectedIndex))
        ' The timer starts only once an adapter has been picked, so the speed figures stay empty
        ' until then.
        SpeedMeterTimer.Start()
        ' Opening the form picks the stored adapter: nothing to store then.
        If CB_Adapters.SelectedIndex <> RO_Seting.SpeedMeterSelectedAdapter Then Await FuncCore.SaveSetting(Enums.SettingsEnum.SpeedMeterSelectedAdapter, CB_Adapters.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Each tick formats the picked adapter's current download and upload speeds with
    ''' Bytes_To_KbMbGb.SetBytes and adds "/s".
    ''' </summary>
    Private Sub SpeedMeterTimer_Tick(sender As Object, e As EventArgs) Handles SpeedMeterTimer.Tick
        ' Checked again on each tick because the selection can be cleared while the timer runs.
        If CB_Adapters.SelectedIndex < 0 Then Exit Sub
        Dim adapter As NetworkAdapter = adapters(CB_Adapters.SelectedIndex)
        T_download.Text = Bytes_To_KbMbGb.SetBytes(adapter.DownloadSpeed) & "/s"
        T_upload.Text = Bytes_To_KbMbGb.SetBytes(adapter.UploadSpeed) & "/s"
    End Sub

    ''' <summary>
    ''' The text is stored as it stands, including when it is empty. These key fields are saved only
    ''' when their own button is clicked.
    ''' </summary>
    Private Async Sub T_VgyUserKey_BTNButtonClicked(sender As Object, e As EventArgs) Handles T_VgyUserKey.BTNButtonClicked
        Await FuncCore.SaveSetting(Enums.SettingsEnum.VgyUserKey, T_VgyUserKey.Text)
    End Sub

    Private Async Sub T_PasteeeToken_BTNButtonClicked(sender As Object, e As EventArgs) Handles T_PasteeeToken.BTNButtonClicked
        Await FuncCore.SaveSetting(Enums.SettingsEnum.PasteeeToken, T_PasteeeToken.Text)
    End Sub

    Private Async Sub T_RebrandlyAPIKey_BTNButtonClicked(sender As Object, e As EventArgs) Handles T_RebrandlyAPIKey.BTNButtonClicked
        Await FuncCore.SaveSetting(Enums.SettingsEnum.RebrandlyAPIKey, T_RebrandlyAPIKey.Text)
    End Sub

    ''' <summary>
    ''' tiny.cc takes the key with the login name beside it (T_TinyCCLoginName has no button).
    ''' </summary>
    Private Async Sub T_TinyCCAPIKEY_BTNButtonClicked(sender As Object, e As EventArgs) Handles T_TinyCCAPIKEY.BTNButtonClicked
        ' The login name is stored first, then the key, both from this one button click.
        Await FuncCore.SaveSetting(Enums.SettingsEnum.TinyCCLoginName, T_TinyCCLoginName.Text)
        Await FuncCore.SaveSetting(Enums.SettingsEnum.TinyCCAPIKEY, T_TinyCCAPIKEY.Text)
    End Sub
End Class
