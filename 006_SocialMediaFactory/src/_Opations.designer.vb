Partial Class _Opations
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(_Opations))
        Me.L_apptitle = New System.Windows.Forms.Label()
        Me.P_t = New System.Windows.Forms.Panel()
        Me.P_TITLE = New System.Windows.Forms.Panel()
        Me.Button_close = New System.Windows.Forms.Button()
        Me.P_d = New System.Windows.Forms.Panel()
        Me.P_u = New System.Windows.Forms.Panel()
        Me.P_r = New System.Windows.Forms.Panel()
        Me.P_l = New System.Windows.Forms.Panel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.SpeedMeterTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ImageTabControl1 = New SocialMedia_Factory.ImageTabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBoxWithTitle7 = New SocialMedia_Factory.GroupBoxWithTitle()
        Me.CB_ShortenServers = New SocialMedia_Factory.FlatComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBoxWithTitle5 = New SocialMedia_Factory.GroupBoxWithTitle()
        Me.ImageTabControl2 = New SocialMedia_Factory.ImageTabControl()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.T_VgyUserKey = New SocialMedia_Factory.TextboxButton()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.T_ImgurClientID = New SocialMedia_Factory.TextboxButton()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.T_RebrandlyAPIKey = New SocialMedia_Factory.TextboxButton()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.T_TinyCCLoginName = New SocialMedia_Factory.TextboxButton()
        Me.T_TinyCCAPIKEY = New SocialMedia_Factory.TextboxButton()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.T_BitlyAPIKEY = New SocialMedia_Factory.TextboxButton()
        Me.GroupBoxWithTitle3 = New SocialMedia_Factory.GroupBoxWithTitle()
        Me.CB_ImageServers = New SocialMedia_Factory.FlatComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBoxWithTitle8 = New SocialMedia_Factory.GroupBoxWithTitle()
        Me.T_PasteeeToken = New SocialMedia_Factory.TextboxButton()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CB_TextServers = New SocialMedia_Factory.LinesCombobox()
        Me.GroupBoxWithTitle6 = New SocialMedia_Factory.GroupBoxWithTitle()
        Me.CBox_WebpageServer = New SocialMedia_Factory.FlatComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBoxWithTitle2 = New SocialMedia_Factory.GroupBoxWithTitle()
        Me.ProgressIndicator1 = New SocialMedia_Factory.ProgressIndicator()
        Me.P_Proxy = New SocialMedia_Factory.RoundedPanelColoredBorder()
        Me.B_CheckProxyLiveOrDead = New System.Windows.Forms.Button()
        Me.B_GetProxyIP = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.T_proxyPort = New SocialMedia_Factory.RoundedTextbox()
        Me.T_proxyIP = New SocialMedia_Factory.RoundedTextbox()
        Me.CBox_ProxyProviders = New SocialMedia_Factory.FlatComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Togle_UseProxy = New SocialMedia_Factory.RoundFlatCheckbox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.P_Dropbox = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_Dropbox = New System.Windows.Forms.Button()
        Me.T_Dropbox_Token = New SocialMedia_Factory.TextboxButton()
        Me.P_Mediafire = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_Mediafire = New System.Windows.Forms.Button()
        Me.T_Mediafire_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_Mediafire_User = New SocialMedia_Factory.TextboxButton()
        Me.P_Yandex = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_Yandex = New System.Windows.Forms.Button()
        Me.T_Yandex_Token = New SocialMedia_Factory.TextboxButton()
        Me.P_Zoho = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_Zoho = New System.Windows.Forms.Button()
        Me.T_Zoho_Token = New SocialMedia_Factory.TextboxButton()
        Me.P_pCloud = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_pCloud = New System.Windows.Forms.Button()
        Me.T_Pcloud_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_Pcloud_User = New SocialMedia_Factory.TextboxButton()
        Me.P_Solnenex = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.T_Solnenex_Room = New SocialMedia_Factory.TextboxButton()
        Me.B_Solnenex = New System.Windows.Forms.Button()
        Me.T_Solnenex_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_Solnenex_User = New SocialMedia_Factory.TextboxButton()
        Me.P_Box = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_Box = New System.Windows.Forms.Button()
        Me.T_Box_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_Box_User = New SocialMedia_Factory.TextboxButton()
        Me.P_Koofr = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_Koofr = New System.Windows.Forms.Button()
        Me.T_Koofr_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_Koofr_User = New SocialMedia_Factory.TextboxButton()
        Me.P_CloudMe = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_CloudMe = New System.Windows.Forms.Button()
        Me.T_CloudMe_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_CloudMe_User = New SocialMedia_Factory.TextboxButton()
        Me.P_4Shared = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_4Shared = New System.Windows.Forms.Button()
        Me.T_4Shared_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_4Shared_User = New SocialMedia_Factory.TextboxButton()
        Me.P_SmartFile = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_SmartFile = New System.Windows.Forms.Button()
        Me.T_SmartFile_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_SmartFile_User = New SocialMedia_Factory.TextboxButton()
        Me.P_HiDrive = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_HiDrive = New System.Windows.Forms.Button()
        Me.T_HiDrive_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_HiDrive_User = New SocialMedia_Factory.TextboxButton()
        Me.P_DriveOnWeb = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_DriveOnWeb = New System.Windows.Forms.Button()
        Me.T_DriveOnWeb_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_DriveOnWeb_User = New SocialMedia_Factory.TextboxButton()
        Me.P_PowerFolder = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_PowerFolder = New System.Windows.Forms.Button()
        Me.T_PowerFolder_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_PowerFolder_User = New SocialMedia_Factory.TextboxButton()
        Me.P_OpenDrive = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_OpenDrive = New System.Windows.Forms.Button()
        Me.T_OpenDrive_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_OpenDrive_User = New SocialMedia_Factory.TextboxButton()
        Me.P_OwnDrive = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_OwnDrive = New System.Windows.Forms.Button()
        Me.T_OwnDrive_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_OwnDrive_User = New SocialMedia_Factory.TextboxButton()
        Me.P_MagentaCLOUD = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_MagentaCLOUD = New System.Windows.Forms.Button()
        Me.T_MagentaCLOUD_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_MagentaCLOUD_User = New SocialMedia_Factory.TextboxButton()
        Me.P_StorageMadeEasy = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_StorageMadeEasy = New System.Windows.Forms.Button()
        Me.T_StorageMadeEasy_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_StorageMadeEasy_User = New SocialMedia_Factory.TextboxButton()
        Me.P_MyDrive = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_MyDrive = New System.Windows.Forms.Button()
        Me.T_MyDrive_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_MyDrive_User = New SocialMedia_Factory.TextboxButton()
        Me.P_SwissDisk = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_SwissDisk = New System.Windows.Forms.Button()
        Me.T_SwissDisk_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_SwissDisk_User = New SocialMedia_Factory.TextboxButton()
        Me.P_Woelkli = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_Woelkli = New System.Windows.Forms.Button()
        Me.T_Woelkli_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_Woelkli_User = New SocialMedia_Factory.TextboxButton()
        Me.P_Zaclys = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_Zaclys = New System.Windows.Forms.Button()
        Me.T_Zaclys_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_Zaclys_User = New SocialMedia_Factory.TextboxButton()
        Me.P_oCloud = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_oCloud = New System.Windows.Forms.Button()
        Me.T_oCloud_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_oCloud_User = New SocialMedia_Factory.TextboxButton()
        Me.P_Filesfm = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_Filesfm = New System.Windows.Forms.Button()
        Me.T_Filesfm_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_Filesfm_User = New SocialMedia_Factory.TextboxButton()
        Me.P_PicturePush = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_PicturePush = New System.Windows.Forms.Button()
        Me.T_PicturePush_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_PicturePush_User = New SocialMedia_Factory.TextboxButton()
        Me.P_TeraCloud = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_TeraCloud = New System.Windows.Forms.Button()
        Me.T_TeraCloud_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_TeraCloud_User = New SocialMedia_Factory.TextboxButton()
        Me.P_Cloudinary = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.T_Cloudinary_APISecret = New SocialMedia_Factory.TextboxButton()
        Me.B_Cloudinary = New System.Windows.Forms.Button()
        Me.T_Cloudinary_APIKey = New SocialMedia_Factory.TextboxButton()
        Me.T_Cloudinary_CloudName = New SocialMedia_Factory.TextboxButton()
        Me.P_AllwayCloud = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_AllwayCloud = New System.Windows.Forms.Button()
        Me.T_AllwayCloud_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_AllwayCloud_User = New SocialMedia_Factory.TextboxButton()
        Me.P_AllSync = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_AllSync = New System.Windows.Forms.Button()
        Me.T_AllSync_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_AllSync_User = New SocialMedia_Factory.TextboxButton()
        Me.P_UpThere = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.B_UpThere = New System.Windows.Forms.Button()
        Me.T_UpThere_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_UpThere_User = New SocialMedia_Factory.TextboxButton()
        Me.P_Hostr = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.T_Hostr_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_Hostr_User = New SocialMedia_Factory.TextboxButton()
        Me.P_RGHost = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.T_RGHost_APIKey = New SocialMedia_Factory.TextboxButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.P_Gett = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.T_Gett_Pass = New SocialMedia_Factory.TextboxButton()
        Me.T_Gett_User = New SocialMedia_Factory.TextboxButton()
        Me.ExpandCollapsePanel1 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TextboxButton1 = New SocialMedia_Factory.TextboxButton()
        Me.TextboxButton2 = New SocialMedia_Factory.TextboxButton()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBoxWithTitle1 = New SocialMedia_Factory.GroupBoxWithTitle()
        Me.CB_NotificationsEnabled = New SocialMedia_Factory.ascCheckBox()
        Me.T_Duration = New SocialMedia_Factory.FlatTrackBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CoB_Direction = New SocialMedia_Factory.FlatComboBox()
        Me.CoB_Animation = New SocialMedia_Factory.FlatComboBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Switch_IntrntSped = New SocialMedia_Factory.ascCheckBox()
        Me.G_IntrntSped = New SocialMedia_Factory.GroupBoxWithTitle()
        Me.CB_Adapters = New SocialMedia_Factory.FlatComboBox()
        Me.GroupBoxWithTitle4 = New SocialMedia_Factory.GroupBoxWithTitle()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.T_upload = New SocialMedia_Factory.RoundedTextbox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.T_download = New SocialMedia_Factory.RoundedTextbox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.GroupBoxWithTitle9 = New SocialMedia_Factory.GroupBoxWithTitle()
        Me.CB_FileServers = New SocialMedia_Factory.FlatComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.P_TITLE.SuspendLayout()
        Me.ImageTabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBoxWithTitle7.SuspendLayout()
        Me.GroupBoxWithTitle5.SuspendLayout()
        Me.ImageTabControl2.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.GroupBoxWithTitle3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBoxWithTitle8.SuspendLayout()
        Me.GroupBoxWithTitle6.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBoxWithTitle2.SuspendLayout()
        Me.P_Proxy.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.P_Dropbox.SuspendLayout()
        Me.P_Mediafire.SuspendLayout()
        Me.P_Yandex.SuspendLayout()
        Me.P_Zoho.SuspendLayout()
        Me.P_pCloud.SuspendLayout()
        Me.P_Solnenex.SuspendLayout()
        Me.P_Box.SuspendLayout()
        Me.P_Koofr.SuspendLayout()
        Me.P_CloudMe.SuspendLayout()
        Me.P_4Shared.SuspendLayout()
        Me.P_SmartFile.SuspendLayout()
        Me.P_HiDrive.SuspendLayout()
        Me.P_DriveOnWeb.SuspendLayout()
        Me.P_PowerFolder.SuspendLayout()
        Me.P_OpenDrive.SuspendLayout()
        Me.P_OwnDrive.SuspendLayout()
        Me.P_MagentaCLOUD.SuspendLayout()
        Me.P_StorageMadeEasy.SuspendLayout()
        Me.P_MyDrive.SuspendLayout()
        Me.P_SwissDisk.SuspendLayout()
        Me.P_Woelkli.SuspendLayout()
        Me.P_Zaclys.SuspendLayout()
        Me.P_oCloud.SuspendLayout()
        Me.P_Filesfm.SuspendLayout()
        Me.P_PicturePush.SuspendLayout()
        Me.P_TeraCloud.SuspendLayout()
        Me.P_Cloudinary.SuspendLayout()
        Me.P_AllwayCloud.SuspendLayout()
        Me.P_AllSync.SuspendLayout()
        Me.P_UpThere.SuspendLayout()
        Me.P_Hostr.SuspendLayout()
        Me.P_RGHost.SuspendLayout()
        Me.P_Gett.SuspendLayout()
        Me.ExpandCollapsePanel1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBoxWithTitle1.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.G_IntrntSped.SuspendLayout()
        Me.GroupBoxWithTitle4.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.GroupBoxWithTitle9.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_apptitle
        '
        Me.L_apptitle.AutoSize = True
        Me.L_apptitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_apptitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.L_apptitle.Location = New System.Drawing.Point(10, 4)
        Me.L_apptitle.Name = "L_apptitle"
        Me.L_apptitle.Size = New System.Drawing.Size(65, 19)
        Me.L_apptitle.TabIndex = 2
        Me.L_apptitle.Text = "Settings"
        '
        'P_t
        '
        Me.P_t.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_t.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_t.Location = New System.Drawing.Point(0, 26)
        Me.P_t.Name = "P_t"
        Me.P_t.Size = New System.Drawing.Size(451, 1)
        Me.P_t.TabIndex = 12
        '
        'P_TITLE
        '
        Me.P_TITLE.BackColor = System.Drawing.Color.White
        Me.P_TITLE.Controls.Add(Me.L_apptitle)
        Me.P_TITLE.Controls.Add(Me.P_t)
        Me.P_TITLE.Controls.Add(Me.Button_close)
        Me.P_TITLE.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_TITLE.Location = New System.Drawing.Point(2, 2)
        Me.P_TITLE.Name = "P_TITLE"
        Me.P_TITLE.Size = New System.Drawing.Size(451, 27)
        Me.P_TITLE.TabIndex = 102
        '
        'Button_close
        '
        Me.Button_close.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_close.BackColor = System.Drawing.Color.White
        Me.Button_close.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_close.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_close.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.Button_close.FlatAppearance.BorderSize = 0
        Me.Button_close.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Button_close.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Button_close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_close.Image = My.Resources.Resources.close20
        Me.Button_close.Location = New System.Drawing.Point(402, 0)
        Me.Button_close.Name = "Button_close"
        Me.Button_close.Size = New System.Drawing.Size(49, 26)
        Me.Button_close.TabIndex = 10
        Me.Button_close.UseVisualStyleBackColor = False
        '
        'P_d
        '
        Me.P_d.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_d.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_d.Location = New System.Drawing.Point(2, 528)
        Me.P_d.Name = "P_d"
        Me.P_d.Size = New System.Drawing.Size(451, 2)
        Me.P_d.TabIndex = 101
        '
        'P_u
        '
        Me.P_u.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_u.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_u.Location = New System.Drawing.Point(2, 0)
        Me.P_u.Name = "P_u"
        Me.P_u.Size = New System.Drawing.Size(451, 2)
        Me.P_u.TabIndex = 100
        '
        'P_r
        '
        Me.P_r.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.P_r.Location = New System.Drawing.Point(453, 0)
        Me.P_r.Name = "P_r"
        Me.P_r.Size = New System.Drawing.Size(2, 530)
        Me.P_r.TabIndex = 99
        '
        'P_l
        '
        Me.P_l.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_l.Dock = System.Windows.Forms.DockStyle.Left
        Me.P_l.Location = New System.Drawing.Point(0, 0)
        Me.P_l.Name = "P_l"
        Me.P_l.Size = New System.Drawing.Size(2, 530)
        Me.P_l.TabIndex = 98
        '
        'ImageList1
        '
        ' An ImageStream from the resx can't be read under Mono: the tabs' images (blank
        ' placeholders, the originals are missing) are added here.
        Me.ImageList1.ImageSize = New System.Drawing.Size(24, 24)
        For i As Integer = 0 To 7
            Me.ImageList1.Images.Add(New System.Drawing.Bitmap(24, 24))
        Next
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Pictures_24.png")
        Me.ImageList1.Images.SetKeyName(1, "pdf_24.png")
        Me.ImageList1.Images.SetKeyName(2, "Webpage_24.png")
        Me.ImageList1.Images.SetKeyName(3, "messenger_24.png")
        Me.ImageList1.Images.SetKeyName(4, "cloud_24.png")
        Me.ImageList1.Images.SetKeyName(5, "shield_24.png")
        Me.ImageList1.Images.SetKeyName(6, "network_24.png")
        Me.ImageList1.Images.SetKeyName(7, "file_24.png")
        '
        'ImageList2
        '
        ' An ImageStream from the resx can't be read under Mono: the services' images are added
        ' here from the program's resources.
        Me.ImageList2.Images.AddRange({My.Resources.Resources.vgy_16, My.Resources.Resources.Imgur_16, My.Resources.Resources.rebrandly_16, My.Resources.Resources.tinycc_16, My.Resources.Resources.bitly_16})
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "vgy_16.png")
        Me.ImageList2.Images.SetKeyName(1, "Imgur_16.png")
        Me.ImageList2.Images.SetKeyName(2, "rebrandly_16.png")
        Me.ImageList2.Images.SetKeyName(3, "tinycc_16.png")
        Me.ImageList2.Images.SetKeyName(4, "bitly_16.png")
        '
        'ImageTabControl1
        '
        Me.ImageTabControl1.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.ImageTabControl1.Controls.Add(Me.TabPage1)
        Me.ImageTabControl1.Controls.Add(Me.TabPage2)
        Me.ImageTabControl1.Controls.Add(Me.TabPage12)
        Me.ImageTabControl1.Controls.Add(Me.TabPage3)
        Me.ImageTabControl1.Controls.Add(Me.TabPage4)
        Me.ImageTabControl1.Controls.Add(Me.TabPage5)
        Me.ImageTabControl1.Controls.Add(Me.TabPage6)
        Me.ImageTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImageTabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.ImageTabControl1.ImageList = Me.ImageList1
        Me.ImageTabControl1.ItemSize = New System.Drawing.Size(44, 43)
        Me.ImageTabControl1.LineColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ImageTabControl1.Location = New System.Drawing.Point(2, 29)
        Me.ImageTabControl1.Multiline = True
        Me.ImageTabControl1.Name = "ImageTabControl1"
        Me.ImageTabControl1.SelectedBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.ImageTabControl1.SelectedIndex = 0
        Me.ImageTabControl1.SelectedTextForeColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ImageTabControl1.Size = New System.Drawing.Size(451, 499)
        Me.ImageTabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.ImageTabControl1.TabIndex = 104
        Me.ImageTabControl1.UnSelectedTextForeColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(167, Byte), Integer))
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(47, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(400, 491)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ImageUploader"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.GroupBoxWithTitle7)
        Me.Panel1.Controls.Add(Me.GroupBoxWithTitle5)
        Me.Panel1.Controls.Add(Me.GroupBoxWithTitle3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(394, 485)
        Me.Panel1.TabIndex = 1
        '
        'GroupBoxWithTitle7
        '
        Me.GroupBoxWithTitle7.BackColor = System.Drawing.Color.White
        Me.GroupBoxWithTitle7.Controls.Add(Me.CB_ShortenServers)
        Me.GroupBoxWithTitle7.Controls.Add(Me.Label11)
        Me.GroupBoxWithTitle7.GroupboxBorderColor = System.Drawing.Color.LightGray
        Me.GroupBoxWithTitle7.Location = New System.Drawing.Point(11, 93)
        Me.GroupBoxWithTitle7.Margin = New System.Windows.Forms.Padding(7)
        Me.GroupBoxWithTitle7.MinimumSize = New System.Drawing.Size(136, 50)
        Me.GroupBoxWithTitle7.Name = "GroupBoxWithTitle7"
        Me.GroupBoxWithTitle7.Padding = New System.Windows.Forms.Padding(5, 28, 5, 5)
        Me.GroupBoxWithTitle7.Size = New System.Drawing.Size(280, 72)
        Me.GroupBoxWithTitle7.TabIndex = 115
        Me.GroupBoxWithTitle7.Text = "Shorten Destination"
        Me.GroupBoxWithTitle7.TitleboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GroupBoxWithTitle7.TitleboxBorderColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GroupBoxWithTitle7.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GroupBoxWithTitle7.TitleTextAlignment = System.Drawing.StringAlignment.Center
        Me.GroupBoxWithTitle7.TitleTextFont = New System.Drawing.Font("Tahoma", 9.0!)
        '
        'CB_ShortenServers
        '
        Me.CB_ShortenServers.BackColor = System.Drawing.Color.Transparent
        Me.CB_ShortenServers.BaseColour = System.Drawing.Color.White
        Me.CB_ShortenServers.BorderColour = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.CB_ShortenServers.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CB_ShortenServers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_ShortenServers.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.CB_ShortenServers.FontColour = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.CB_ShortenServers.FormattingEnabled = True
        Me.CB_ShortenServers.LineColour = System.Drawing.Color.White
        Me.CB_ShortenServers.Location = New System.Drawing.Point(66, 31)
        Me.CB_ShortenServers.Name = "CB_ShortenServers"
        Me.CB_ShortenServers.Size = New System.Drawing.Size(178, 26)
        Me.CB_ShortenServers.SqaureColour = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.CB_ShortenServers.SqaureHoverColour = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CB_ShortenServers.StartIndex = 0
        Me.CB_ShortenServers.TabIndex = 107
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(17, 38)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(43, 13)
        Me.Label11.TabIndex = 102
        Me.Label11.Text = "Server:"
        '
        'GroupBoxWithTitle5
        '
        Me.GroupBoxWithTitle5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxWithTitle5.Controls.Add(Me.ImageTabControl2)
        Me.GroupBoxWithTitle5.GroupboxBorderColor = System.Drawing.Color.LightGray
        Me.GroupBoxWithTitle5.Location = New System.Drawing.Point(11, 175)
        Me.GroupBoxWithTitle5.MinimumSize = New System.Drawing.Size(136, 50)
        Me.GroupBoxWithTitle5.Name = "GroupBoxWithTitle5"
        Me.GroupBoxWithTitle5.Padding = New System.Windows.Forms.Padding(5, 28, 5, 5)
        Me.GroupBoxWithTitle5.Size = New System.Drawing.Size(280, 283)
        Me.GroupBoxWithTitle5.TabIndex = 114
        Me.GroupBoxWithTitle5.Text = "Logins"
        Me.GroupBoxWithTitle5.TitleboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GroupBoxWithTitle5.TitleboxBorderColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GroupBoxWithTitle5.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GroupBoxWithTitle5.TitleTextAlignment = System.Drawing.StringAlignment.Center
        Me.GroupBoxWithTitle5.TitleTextFont = New System.Drawing.Font("Tahoma", 9.0!)
        '
        'ImageTabControl2
        '
        Me.ImageTabControl2.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.ImageTabControl2.Controls.Add(Me.TabPage7)
        Me.ImageTabControl2.Controls.Add(Me.TabPage8)
        Me.ImageTabControl2.Controls.Add(Me.TabPage9)
        Me.ImageTabControl2.Controls.Add(Me.TabPage10)
        Me.ImageTabControl2.Controls.Add(Me.TabPage11)
        Me.ImageTabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImageTabControl2.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.ImageTabControl2.ImageList = Me.ImageList2
        Me.ImageTabControl2.ItemSize = New System.Drawing.Size(44, 43)
        Me.ImageTabControl2.LineColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.ImageTabControl2.Location = New System.Drawing.Point(5, 28)
        Me.ImageTabControl2.Multiline = True
        Me.ImageTabControl2.Name = "ImageTabControl2"
        Me.ImageTabControl2.SelectedBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.ImageTabControl2.SelectedIndex = 0
        Me.ImageTabControl2.SelectedTextForeColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ImageTabControl2.Size = New System.Drawing.Size(270, 250)
        Me.ImageTabControl2.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.ImageTabControl2.TabIndex = 113
        Me.ImageTabControl2.UnSelectedTextForeColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(167, Byte), Integer))
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage7.Controls.Add(Me.Label12)
        Me.TabPage7.Controls.Add(Me.T_VgyUserKey)
        Me.TabPage7.ImageIndex = 0
        Me.TabPage7.Location = New System.Drawing.Point(47, 4)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(219, 242)
        Me.TabPage7.TabIndex = 0
        Me.TabPage7.Text = "TabPage7"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(8, 21)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(95, 13)
        Me.Label12.TabIndex = 103
        Me.Label12.Text = "vgy.com UserKey:"
        '
        'T_VgyUserKey
        '
        Me.T_VgyUserKey.AutoCompleteCustomSource = Nothing
        Me.T_VgyUserKey.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_VgyUserKey.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_VgyUserKey.ButtonBorderColor = System.Drawing.Color.White
        Me.T_VgyUserKey.ButtonBorderSize = 0
        Me.T_VgyUserKey.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_VgyUserKey.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_VgyUserKey.ButtonVisible = True
        Me.T_VgyUserKey.FilledButtonImage = My.Resources.Resources.vgy_16
        Me.T_VgyUserKey.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_VgyUserKey.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_VgyUserKey.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_VgyUserKey.Location = New System.Drawing.Point(11, 37)
        Me.T_VgyUserKey.MaxLength = 32767
        Me.T_VgyUserKey.MultiLine = False
        Me.T_VgyUserKey.Name = "T_VgyUserKey"
        Me.T_VgyUserKey.ReadOnly = False
        Me.T_VgyUserKey.Size = New System.Drawing.Size(187, 29)
        Me.T_VgyUserKey.TabIndex = 0
        Me.T_VgyUserKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_VgyUserKey.ToolTipButton = "Get UserKey"
        Me.T_VgyUserKey.ToolTipTextbox = "anonymously are deleted because they were last viewed more than 90 days ago"
        Me.T_VgyUserKey.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_VgyUserKey.UseSystemPasswordChar = False
        Me.T_VgyUserKey.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_VgyUserKey.WaterMarkText = "vgy.com UserKey..."
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage8.Controls.Add(Me.Label13)
        Me.TabPage8.Controls.Add(Me.T_ImgurClientID)
        Me.TabPage8.ImageIndex = 1
        Me.TabPage8.Location = New System.Drawing.Point(47, 4)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(219, 242)
        Me.TabPage8.TabIndex = 1
        Me.TabPage8.Text = "TabPage8"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(8, 21)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(103, 13)
        Me.Label13.TabIndex = 103
        Me.Label13.Text = "Imgur.com ClientID:"
        '
        'T_ImgurClientID
        '
        Me.T_ImgurClientID.AutoCompleteCustomSource = Nothing
        Me.T_ImgurClientID.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_ImgurClientID.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_ImgurClientID.ButtonBorderColor = System.Drawing.Color.White
        Me.T_ImgurClientID.ButtonBorderSize = 0
        Me.T_ImgurClientID.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_ImgurClientID.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_ImgurClientID.ButtonVisible = True
        Me.T_ImgurClientID.FilledButtonImage = My.Resources.Resources.Imgur_16
        Me.T_ImgurClientID.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_ImgurClientID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_ImgurClientID.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_ImgurClientID.Location = New System.Drawing.Point(11, 37)
        Me.T_ImgurClientID.MaxLength = 32767
        Me.T_ImgurClientID.MultiLine = False
        Me.T_ImgurClientID.Name = "T_ImgurClientID"
        Me.T_ImgurClientID.ReadOnly = False
        Me.T_ImgurClientID.Size = New System.Drawing.Size(187, 29)
        Me.T_ImgurClientID.TabIndex = 1
        Me.T_ImgurClientID.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_ImgurClientID.ToolTipButton = "Get Client ID"
        Me.T_ImgurClientID.ToolTipTextbox = ""
        Me.T_ImgurClientID.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_ImgurClientID.UseSystemPasswordChar = False
        Me.T_ImgurClientID.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_ImgurClientID.WaterMarkText = "Imgur.com ClientID..."
        '
        'TabPage9
        '
        Me.TabPage9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage9.Controls.Add(Me.Label14)
        Me.TabPage9.Controls.Add(Me.T_RebrandlyAPIKey)
        Me.TabPage9.ImageIndex = 2
        Me.TabPage9.Location = New System.Drawing.Point(47, 4)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(219, 242)
        Me.TabPage9.TabIndex = 2
        Me.TabPage9.Text = "TabPage9"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(8, 21)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(121, 13)
        Me.Label14.TabIndex = 103
        Me.Label14.Text = "Rebrandly.com APIKey:"
        '
        'T_RebrandlyAPIKey
        '
        Me.T_RebrandlyAPIKey.AutoCompleteCustomSource = Nothing
        Me.T_RebrandlyAPIKey.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_RebrandlyAPIKey.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_RebrandlyAPIKey.ButtonBorderColor = System.Drawing.Color.White
        Me.T_RebrandlyAPIKey.ButtonBorderSize = 0
        Me.T_RebrandlyAPIKey.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_RebrandlyAPIKey.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_RebrandlyAPIKey.ButtonVisible = True
        Me.T_RebrandlyAPIKey.FilledButtonImage = My.Resources.Resources.rebrandly_16
        Me.T_RebrandlyAPIKey.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_RebrandlyAPIKey.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_RebrandlyAPIKey.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_RebrandlyAPIKey.Location = New System.Drawing.Point(11, 37)
        Me.T_RebrandlyAPIKey.MaxLength = 32767
        Me.T_RebrandlyAPIKey.MultiLine = False
        Me.T_RebrandlyAPIKey.Name = "T_RebrandlyAPIKey"
        Me.T_RebrandlyAPIKey.ReadOnly = False
        Me.T_RebrandlyAPIKey.Size = New System.Drawing.Size(187, 29)
        Me.T_RebrandlyAPIKey.TabIndex = 1
        Me.T_RebrandlyAPIKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_RebrandlyAPIKey.ToolTipButton = "Get UserKey"
        Me.T_RebrandlyAPIKey.ToolTipTextbox = "anonymously are deleted because they were last viewed more than 90 days ago"
        Me.T_RebrandlyAPIKey.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_RebrandlyAPIKey.UseSystemPasswordChar = False
        Me.T_RebrandlyAPIKey.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_RebrandlyAPIKey.WaterMarkText = "Rebrandly.com APIKey..."
        '
        'TabPage10
        '
        Me.TabPage10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage10.Controls.Add(Me.Label17)
        Me.TabPage10.Controls.Add(Me.Label15)
        Me.TabPage10.Controls.Add(Me.T_TinyCCLoginName)
        Me.TabPage10.Controls.Add(Me.T_TinyCCAPIKEY)
        Me.TabPage10.ImageIndex = 3
        Me.TabPage10.Location = New System.Drawing.Point(47, 4)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(219, 242)
        Me.TabPage10.TabIndex = 3
        Me.TabPage10.Text = "TabPage10"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(8, 69)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(96, 13)
        Me.Label17.TabIndex = 104
        Me.Label17.Text = "Tiny.cc Username:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(8, 21)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(83, 13)
        Me.Label15.TabIndex = 103
        Me.Label15.Text = "Tiny.cc APIKey:"
        '
        'T_TinyCCLoginName
        '
        Me.T_TinyCCLoginName.AutoCompleteCustomSource = Nothing
        Me.T_TinyCCLoginName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_TinyCCLoginName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_TinyCCLoginName.ButtonBorderColor = System.Drawing.Color.White
        Me.T_TinyCCLoginName.ButtonBorderSize = 0
        Me.T_TinyCCLoginName.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_TinyCCLoginName.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_TinyCCLoginName.ButtonVisible = False
        Me.T_TinyCCLoginName.FilledButtonImage = My.Resources.Resources.tinycc_16
        Me.T_TinyCCLoginName.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_TinyCCLoginName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_TinyCCLoginName.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_TinyCCLoginName.Location = New System.Drawing.Point(11, 85)
        Me.T_TinyCCLoginName.MaxLength = 32767
        Me.T_TinyCCLoginName.MultiLine = False
        Me.T_TinyCCLoginName.Name = "T_TinyCCLoginName"
        Me.T_TinyCCLoginName.ReadOnly = False
        Me.T_TinyCCLoginName.Size = New System.Drawing.Size(187, 29)
        Me.T_TinyCCLoginName.TabIndex = 3
        Me.T_TinyCCLoginName.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_TinyCCLoginName.ToolTipButton = "Get UserKey"
        Me.T_TinyCCLoginName.ToolTipTextbox = "anonymously are deleted because they were last viewed more than 90 days ago"
        Me.T_TinyCCLoginName.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_TinyCCLoginName.UseSystemPasswordChar = False
        Me.T_TinyCCLoginName.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_TinyCCLoginName.WaterMarkText = "Tiny.cc Username..."
        '
        'T_TinyCCAPIKEY
        '
        Me.T_TinyCCAPIKEY.AutoCompleteCustomSource = Nothing
        Me.T_TinyCCAPIKEY.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_TinyCCAPIKEY.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_TinyCCAPIKEY.ButtonBorderColor = System.Drawing.Color.White
        Me.T_TinyCCAPIKEY.ButtonBorderSize = 0
        Me.T_TinyCCAPIKEY.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_TinyCCAPIKEY.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_TinyCCAPIKEY.ButtonVisible = True
        Me.T_TinyCCAPIKEY.FilledButtonImage = My.Resources.Resources.tinycc_16
        Me.T_TinyCCAPIKEY.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_TinyCCAPIKEY.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_TinyCCAPIKEY.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_TinyCCAPIKEY.Location = New System.Drawing.Point(11, 37)
        Me.T_TinyCCAPIKEY.MaxLength = 32767
        Me.T_TinyCCAPIKEY.MultiLine = False
        Me.T_TinyCCAPIKEY.Name = "T_TinyCCAPIKEY"
        Me.T_TinyCCAPIKEY.ReadOnly = False
        Me.T_TinyCCAPIKEY.Size = New System.Drawing.Size(187, 29)
        Me.T_TinyCCAPIKEY.TabIndex = 2
        Me.T_TinyCCAPIKEY.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_TinyCCAPIKEY.ToolTipButton = "Get UserKey"
        Me.T_TinyCCAPIKEY.ToolTipTextbox = "anonymously are deleted because they were last viewed more than 90 days ago"
        Me.T_TinyCCAPIKEY.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_TinyCCAPIKEY.UseSystemPasswordChar = False
        Me.T_TinyCCAPIKEY.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_TinyCCAPIKEY.WaterMarkText = "Tiny.cc APIKey..."
        '
        'TabPage11
        '
        Me.TabPage11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage11.Controls.Add(Me.Label18)
        Me.TabPage11.Controls.Add(Me.T_BitlyAPIKEY)
        Me.TabPage11.ImageIndex = 4
        Me.TabPage11.Location = New System.Drawing.Point(47, 4)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(219, 242)
        Me.TabPage11.TabIndex = 4
        Me.TabPage11.Text = "TabPage11"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(8, 21)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(73, 13)
        Me.Label18.TabIndex = 103
        Me.Label18.Text = "Bit.ly APIKey:"
        '
        'T_BitlyAPIKEY
        '
        Me.T_BitlyAPIKEY.AutoCompleteCustomSource = Nothing
        Me.T_BitlyAPIKEY.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_BitlyAPIKEY.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_BitlyAPIKEY.ButtonBorderColor = System.Drawing.Color.White
        Me.T_BitlyAPIKEY.ButtonBorderSize = 0
        Me.T_BitlyAPIKEY.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_BitlyAPIKEY.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_BitlyAPIKEY.ButtonVisible = False
        Me.T_BitlyAPIKEY.FilledButtonImage = My.Resources.Resources.bitly_16
        Me.T_BitlyAPIKEY.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_BitlyAPIKEY.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_BitlyAPIKEY.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_BitlyAPIKEY.Location = New System.Drawing.Point(11, 37)
        Me.T_BitlyAPIKEY.MaxLength = 32767
        Me.T_BitlyAPIKEY.MultiLine = False
        Me.T_BitlyAPIKEY.Name = "T_BitlyAPIKEY"
        Me.T_BitlyAPIKEY.ReadOnly = False
        Me.T_BitlyAPIKEY.Size = New System.Drawing.Size(187, 29)
        Me.T_BitlyAPIKEY.TabIndex = 3
        Me.T_BitlyAPIKEY.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_BitlyAPIKEY.ToolTipButton = "Get UserKey"
        Me.T_BitlyAPIKEY.ToolTipTextbox = "anonymously are deleted because they were last viewed more than 90 days ago"
        Me.T_BitlyAPIKEY.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_BitlyAPIKEY.UseSystemPasswordChar = False
        Me.T_BitlyAPIKEY.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_BitlyAPIKEY.WaterMarkText = "Bit.ly APIKey..."
        '
        'GroupBoxWithTitle3
        '
        Me.GroupBoxWithTitle3.BackColor = System.Drawing.Color.White
        Me.GroupBoxWithTitle3.Controls.Add(Me.CB_ImageServers)
        Me.GroupBoxWithTitle3.Controls.Add(Me.Label5)
        Me.GroupBoxWithTitle3.GroupboxBorderColor = System.Drawing.Color.LightGray
        Me.GroupBoxWithTitle3.Location = New System.Drawing.Point(11, 7)
        Me.GroupBoxWithTitle3.Margin = New System.Windows.Forms.Padding(7)
        Me.GroupBoxWithTitle3.MinimumSize = New System.Drawing.Size(136, 50)
        Me.GroupBoxWithTitle3.Name = "GroupBoxWithTitle3"
        Me.GroupBoxWithTitle3.Padding = New System.Windows.Forms.Padding(5, 28, 5, 5)
        Me.GroupBoxWithTitle3.Size = New System.Drawing.Size(280, 72)
        Me.GroupBoxWithTitle3.TabIndex = 112
        Me.GroupBoxWithTitle3.Text = "Image Destination"
        Me.GroupBoxWithTitle3.TitleboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GroupBoxWithTitle3.TitleboxBorderColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GroupBoxWithTitle3.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GroupBoxWithTitle3.TitleTextAlignment = System.Drawing.StringAlignment.Center
        Me.GroupBoxWithTitle3.TitleTextFont = New System.Drawing.Font("Tahoma", 9.0!)
        '
        'CB_ImageServers
        '
        Me.CB_ImageServers.BackColor = System.Drawing.Color.Transparent
        Me.CB_ImageServers.BaseColour = System.Drawing.Color.White
        Me.CB_ImageServers.BorderColour = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.CB_ImageServers.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CB_ImageServers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_ImageServers.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.CB_ImageServers.FontColour = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.CB_ImageServers.FormattingEnabled = True
        Me.CB_ImageServers.LineColour = System.Drawing.Color.White
        Me.CB_ImageServers.Location = New System.Drawing.Point(68, 31)
        Me.CB_ImageServers.Name = "CB_ImageServers"
        Me.CB_ImageServers.Size = New System.Drawing.Size(178, 26)
        Me.CB_ImageServers.SqaureColour = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.CB_ImageServers.SqaureHoverColour = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CB_ImageServers.StartIndex = 0
        Me.CB_ImageServers.TabIndex = 107
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(19, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 102
        Me.Label5.Text = "Server:"
        '
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()

    End Sub
End Class
