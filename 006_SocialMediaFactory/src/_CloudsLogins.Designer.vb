Partial Class _CloudsLogins
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(_CloudsLogins))
        Me.L_apptitle = New System.Windows.Forms.Label()
        Me.P_t = New System.Windows.Forms.Panel()
        Me.P_TITLE = New System.Windows.Forms.Panel()
        Me.Button_close = New System.Windows.Forms.Button()
        Me.P_d = New System.Windows.Forms.Panel()
        Me.P_u = New System.Windows.Forms.Panel()
        Me.P_r = New System.Windows.Forms.Panel()
        Me.P_l = New System.Windows.Forms.Panel()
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
        Me.ExpandCollapsePanel3 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TextboxButton5 = New SocialMedia_Factory.TextboxButton()
        Me.TextboxButton6 = New SocialMedia_Factory.TextboxButton()
        Me.ExpandCollapsePanel1 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextboxButton1 = New SocialMedia_Factory.TextboxButton()
        Me.TextboxButton2 = New SocialMedia_Factory.TextboxButton()
        Me.P_TITLE.SuspendLayout()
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
        Me.ExpandCollapsePanel3.SuspendLayout()
        Me.ExpandCollapsePanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_apptitle
        '
        Me.L_apptitle.AutoSize = True
        Me.L_apptitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_apptitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.L_apptitle.Location = New System.Drawing.Point(10, 4)
        Me.L_apptitle.Name = "L_apptitle"
        Me.L_apptitle.Size = New System.Drawing.Size(101, 19)
        Me.L_apptitle.TabIndex = 2
        Me.L_apptitle.Text = "Clouds Login"
        '
        'P_t
        '
        Me.P_t.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_t.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_t.Location = New System.Drawing.Point(0, 26)
        Me.P_t.Name = "P_t"
        Me.P_t.Size = New System.Drawing.Size(771, 1)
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
        Me.P_TITLE.Size = New System.Drawing.Size(771, 27)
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
        Me.Button_close.Location = New System.Drawing.Point(722, 0)
        Me.Button_close.Name = "Button_close"
        Me.Button_close.Size = New System.Drawing.Size(49, 26)
        Me.Button_close.TabIndex = 10
        Me.Button_close.TabStop = False
        Me.Button_close.UseVisualStyleBackColor = False
        '
        'P_d
        '
        Me.P_d.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_d.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_d.Location = New System.Drawing.Point(2, 479)
        Me.P_d.Name = "P_d"
        Me.P_d.Size = New System.Drawing.Size(771, 2)
        Me.P_d.TabIndex = 101
        '
        'P_u
        '
        Me.P_u.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_u.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_u.Location = New System.Drawing.Point(2, 0)
        Me.P_u.Name = "P_u"
        Me.P_u.Size = New System.Drawing.Size(771, 2)
        Me.P_u.TabIndex = 100
        '
        'P_r
        '
        Me.P_r.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.P_r.Location = New System.Drawing.Point(773, 0)
        Me.P_r.Name = "P_r"
        Me.P_r.Size = New System.Drawing.Size(2, 481)
        Me.P_r.TabIndex = 99
        '
        'P_l
        '
        Me.P_l.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_l.Dock = System.Windows.Forms.DockStyle.Left
        Me.P_l.Location = New System.Drawing.Point(0, 0)
        Me.P_l.Name = "P_l"
        Me.P_l.Size = New System.Drawing.Size(2, 481)
        Me.P_l.TabIndex = 98
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.FlowLayoutPanel1.Controls.Add(Me.P_Dropbox)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_Mediafire)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_Yandex)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_Zoho)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_pCloud)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_Solnenex)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_Box)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_Koofr)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_CloudMe)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_4Shared)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_SmartFile)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_HiDrive)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_DriveOnWeb)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_PowerFolder)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_OpenDrive)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_OwnDrive)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_MagentaCLOUD)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_StorageMadeEasy)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_MyDrive)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_SwissDisk)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_Woelkli)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_Zaclys)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_oCloud)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_Filesfm)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_PicturePush)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_TeraCloud)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_Cloudinary)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_AllwayCloud)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_AllSync)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_UpThere)
        Me.FlowLayoutPanel1.Controls.Add(Me.ExpandCollapsePanel3)
        Me.FlowLayoutPanel1.Controls.Add(Me.ExpandCollapsePanel1)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(2, 29)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(771, 450)
        Me.FlowLayoutPanel1.TabIndex = 103
        '
        'P_Dropbox
        '
        Me.P_Dropbox.BackColor = System.Drawing.Color.White
        Me.P_Dropbox.BackgroundGradientColor1 = System.Drawing.Color.White
        Me.P_Dropbox.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_Dropbox.BorderColor = System.Drawing.Color.Gray
        Me.P_Dropbox.Controls.Add(Me.B_Dropbox)
        Me.P_Dropbox.Controls.Add(Me.T_Dropbox_Token)
        Me.P_Dropbox.ExpandedSize = New System.Drawing.Size(182, 105)
        Me.P_Dropbox.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_Dropbox.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_Dropbox.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_Dropbox.HeaderHasBackColor = True
        Me.P_Dropbox.HeaderHotIcon = CType(resources.GetObject("P_Dropbox.HeaderHotIcon"), System.Drawing.Image)
        Me.P_Dropbox.HeaderIcon = My.Resources.Resources.Dropbox_16
        Me.P_Dropbox.HeaderText = "Dropbox.com"
        Me.P_Dropbox.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_Dropbox.IconCollapse = CType(resources.GetObject("P_Dropbox.IconCollapse"), System.Drawing.Image)
        Me.P_Dropbox.IconExpand = CType(resources.GetObject("P_Dropbox.IconExpand"), System.Drawing.Image)
        Me.P_Dropbox.Location = New System.Drawing.Point(3, 3)
        Me.P_Dropbox.Name = "P_Dropbox"
        Me.P_Dropbox.RoundCornerRadius = 8
        Me.P_Dropbox.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.P_Dropbox.SeparatorColor = System.Drawing.Color.Gray
        Me.P_Dropbox.Size = New System.Drawing.Size(182, 105)
        Me.P_Dropbox.TabIndex = 0
        '
        'B_Dropbox
        '
        Me.B_Dropbox.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Dropbox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Dropbox.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Dropbox.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_Dropbox.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Dropbox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Dropbox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_Dropbox.Location = New System.Drawing.Point(45, 66)
        Me.B_Dropbox.Name = "B_Dropbox"
        Me.B_Dropbox.Size = New System.Drawing.Size(91, 26)
        Me.B_Dropbox.TabIndex = 89
        Me.B_Dropbox.Text = "Login"
        Me.B_Dropbox.UseVisualStyleBackColor = False
        '
        'T_Dropbox_Token
        '
        Me.T_Dropbox_Token.AutoCompleteCustomSource = Nothing
        Me.T_Dropbox_Token.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Dropbox_Token.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Dropbox_Token.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Dropbox_Token.ButtonBorderSize = 0
        Me.T_Dropbox_Token.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Dropbox_Token.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Dropbox_Token.ButtonVisible = True
        Me.T_Dropbox_Token.FilledButtonImage = My.Resources.Resources.Dropbox_16
        Me.T_Dropbox_Token.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Dropbox_Token.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Dropbox_Token.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Dropbox_Token.Location = New System.Drawing.Point(7, 31)
        Me.T_Dropbox_Token.MaxLength = 32767
        Me.T_Dropbox_Token.MultiLine = False
        Me.T_Dropbox_Token.Name = "T_Dropbox_Token"
        Me.T_Dropbox_Token.ReadOnly = False
        Me.T_Dropbox_Token.Size = New System.Drawing.Size(168, 29)
        Me.T_Dropbox_Token.TabIndex = 0
        Me.T_Dropbox_Token.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Dropbox_Token.ToolTipButton = "Get Your AccessToken"
        Me.T_Dropbox_Token.ToolTipTextbox = ""
        Me.T_Dropbox_Token.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Dropbox_Token.UseSystemPasswordChar = False
        Me.T_Dropbox_Token.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Dropbox_Token.WaterMarkText = "Get AccessToken..."
        '
        'P_Mediafire
        '
        Me.P_Mediafire.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_Mediafire.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_Mediafire.BorderColor = System.Drawing.Color.Gray
        Me.P_Mediafire.Controls.Add(Me.B_Mediafire)
        Me.P_Mediafire.Controls.Add(Me.T_Mediafire_Pass)
        Me.P_Mediafire.Controls.Add(Me.T_Mediafire_User)
        Me.P_Mediafire.Expanded = False
        Me.P_Mediafire.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_Mediafire.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_Mediafire.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_Mediafire.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_Mediafire.HeaderHasBackColor = True
        Me.P_Mediafire.HeaderHotIcon = CType(resources.GetObject("P_Mediafire.HeaderHotIcon"), System.Drawing.Image)
        Me.P_Mediafire.HeaderIcon = My.Resources.Resources.Mediafire_16
        Me.P_Mediafire.HeaderText = "Mediafire.com"
        Me.P_Mediafire.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_Mediafire.IconCollapse = CType(resources.GetObject("P_Mediafire.IconCollapse"), System.Drawing.Image)
        Me.P_Mediafire.IconExpand = CType(resources.GetObject("P_Mediafire.IconExpand"), System.Drawing.Image)
        Me.P_Mediafire.Location = New System.Drawing.Point(191, 3)
        Me.P_Mediafire.Name = "P_Mediafire"
        Me.P_Mediafire.RoundCornerRadius = 8
        Me.P_Mediafire.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.P_Mediafire.SeparatorColor = System.Drawing.Color.Gray
        Me.P_Mediafire.Size = New System.Drawing.Size(182, 25)
        Me.P_Mediafire.TabIndex = 1
        '
        'B_Mediafire
        '
        Me.B_Mediafire.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Mediafire.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Mediafire.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Mediafire.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_Mediafire.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Mediafire.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Mediafire.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_Mediafire.Location = New System.Drawing.Point(46, 101)
        Me.B_Mediafire.Name = "B_Mediafire"
        Me.B_Mediafire.Size = New System.Drawing.Size(91, 26)
        Me.B_Mediafire.TabIndex = 90
        Me.B_Mediafire.Text = "Login"
        Me.B_Mediafire.UseVisualStyleBackColor = False
        '
        'T_Mediafire_Pass
        '
        Me.T_Mediafire_Pass.AutoCompleteCustomSource = Nothing
        Me.T_Mediafire_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Mediafire_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Mediafire_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Mediafire_Pass.ButtonBorderSize = 0
        Me.T_Mediafire_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Mediafire_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Mediafire_Pass.ButtonVisible = False
        Me.T_Mediafire_Pass.FilledButtonImage = My.Resources.Resources.Mediafire_16
        Me.T_Mediafire_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Mediafire_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Mediafire_Pass.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Mediafire_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_Mediafire_Pass.MaxLength = 32767
        Me.T_Mediafire_Pass.MultiLine = False
        Me.T_Mediafire_Pass.Name = "T_Mediafire_Pass"
        Me.T_Mediafire_Pass.ReadOnly = False
        Me.T_Mediafire_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_Mediafire_Pass.TabIndex = 2
        Me.T_Mediafire_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Mediafire_Pass.ToolTipButton = ""
        Me.T_Mediafire_Pass.ToolTipTextbox = "Password"
        Me.T_Mediafire_Pass.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Mediafire_Pass.UseSystemPasswordChar = False
        Me.T_Mediafire_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Mediafire_Pass.WaterMarkText = "Password..."
        '
        'T_Mediafire_User
        '
        Me.T_Mediafire_User.AutoCompleteCustomSource = Nothing
        Me.T_Mediafire_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Mediafire_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Mediafire_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Mediafire_User.ButtonBorderSize = 0
        Me.T_Mediafire_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Mediafire_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Mediafire_User.ButtonVisible = False
        Me.T_Mediafire_User.FilledButtonImage = My.Resources.Resources.Mediafire_16
        Me.T_Mediafire_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Mediafire_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Mediafire_User.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Mediafire_User.Location = New System.Drawing.Point(7, 31)
        Me.T_Mediafire_User.MaxLength = 32767
        Me.T_Mediafire_User.MultiLine = False
        Me.T_Mediafire_User.Name = "T_Mediafire_User"
        Me.T_Mediafire_User.ReadOnly = False
        Me.T_Mediafire_User.Size = New System.Drawing.Size(168, 29)
        Me.T_Mediafire_User.TabIndex = 1
        Me.T_Mediafire_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Mediafire_User.ToolTipButton = ""
        Me.T_Mediafire_User.ToolTipTextbox = "Username"
        Me.T_Mediafire_User.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Mediafire_User.UseSystemPasswordChar = False
        Me.T_Mediafire_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Mediafire_User.WaterMarkText = "Username..."
        '
        'P_Yandex
        '
        Me.P_Yandex.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_Yandex.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_Yandex.BorderColor = System.Drawing.Color.Gray
        Me.P_Yandex.Controls.Add(Me.B_Yandex)
        Me.P_Yandex.Controls.Add(Me.T_Yandex_Token)
        Me.P_Yandex.Expanded = False
        Me.P_Yandex.ExpandedSize = New System.Drawing.Size(182, 105)
        Me.P_Yandex.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_Yandex.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_Yandex.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_Yandex.HeaderHasBackColor = True
        Me.P_Yandex.HeaderHotIcon = CType(resources.GetObject("P_Yandex.HeaderHotIcon"), System.Drawing.Image)
        Me.P_Yandex.HeaderIcon = My.Resources.Resources.yandex_16
        Me.P_Yandex.HeaderText = "Yandex.com"
        Me.P_Yandex.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_Yandex.IconCollapse = CType(resources.GetObject("P_Yandex.IconCollapse"), System.Drawing.Image)
        Me.P_Yandex.IconExpand = CType(resources.GetObject("P_Yandex.IconExpand"), System.Drawing.Image)
        Me.P_Yandex.Location = New System.Drawing.Point(379, 3)
        Me.P_Yandex.Name = "P_Yandex"
        Me.P_Yandex.RoundCornerRadius = 8
        Me.P_Yandex.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.P_Yandex.SeparatorColor = System.Drawing.Color.Gray
        Me.P_Yandex.Size = New System.Drawing.Size(182, 25)
        Me.P_Yandex.TabIndex = 2
        Me.P_Yandex.Text = "ExpandCollapsePanel3"
        '
        'B_Yandex
        '
        Me.B_Yandex.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Yandex.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Yandex.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Yandex.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_Yandex.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Yandex.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Yandex.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_Yandex.Location = New System.Drawing.Point(45, 66)
        Me.B_Yandex.Name = "B_Yandex"
        Me.B_Yandex.Size = New System.Drawing.Size(91, 26)
        Me.B_Yandex.TabIndex = 91
        Me.B_Yandex.Text = "Login"
        Me.B_Yandex.UseVisualStyleBackColor = False
        '
        'T_Yandex_Token
        '
        Me.T_Yandex_Token.AutoCompleteCustomSource = Nothing
        Me.T_Yandex_Token.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Yandex_Token.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Yandex_Token.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Yandex_Token.ButtonBorderSize = 0
        Me.T_Yandex_Token.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Yandex_Token.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Yandex_Token.ButtonVisible = True
        Me.T_Yandex_Token.FilledButtonImage = My.Resources.Resources.yandex_16
        Me.T_Yandex_Token.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Yandex_Token.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Yandex_Token.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Yandex_Token.Location = New System.Drawing.Point(7, 31)
        Me.T_Yandex_Token.MaxLength = 32767
        Me.T_Yandex_Token.MultiLine = False
        Me.T_Yandex_Token.Name = "T_Yandex_Token"
        Me.T_Yandex_Token.ReadOnly = False
        Me.T_Yandex_Token.Size = New System.Drawing.Size(168, 29)
        Me.T_Yandex_Token.TabIndex = 90
        Me.T_Yandex_Token.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Yandex_Token.ToolTipButton = "Get Your AccessToken"
        Me.T_Yandex_Token.ToolTipTextbox = ""
        Me.T_Yandex_Token.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Yandex_Token.UseSystemPasswordChar = False
        Me.T_Yandex_Token.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Yandex_Token.WaterMarkText = "Get AccessToken..."
        '
        'P_Zoho
        '
        Me.P_Zoho.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_Zoho.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_Zoho.BorderColor = System.Drawing.Color.Gray
        Me.P_Zoho.Controls.Add(Me.B_Zoho)
        Me.P_Zoho.Controls.Add(Me.T_Zoho_Token)
        Me.P_Zoho.Expanded = False
        Me.P_Zoho.ExpandedSize = New System.Drawing.Size(182, 105)
        Me.P_Zoho.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_Zoho.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_Zoho.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_Zoho.HeaderHasBackColor = True
        Me.P_Zoho.HeaderHotIcon = CType(resources.GetObject("P_Zoho.HeaderHotIcon"), System.Drawing.Image)
        Me.P_Zoho.HeaderIcon = My.Resources.Resources.zoho_16
        Me.P_Zoho.HeaderText = "Zoho.com"
        Me.P_Zoho.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_Zoho.IconCollapse = CType(resources.GetObject("P_Zoho.IconCollapse"), System.Drawing.Image)
        Me.P_Zoho.IconExpand = CType(resources.GetObject("P_Zoho.IconExpand"), System.Drawing.Image)
        Me.P_Zoho.Location = New System.Drawing.Point(567, 3)
        Me.P_Zoho.Name = "P_Zoho"
        Me.P_Zoho.RoundCornerRadius = 8
        Me.P_Zoho.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.P_Zoho.SeparatorColor = System.Drawing.Color.Gray
        Me.P_Zoho.Size = New System.Drawing.Size(182, 25)
        Me.P_Zoho.TabIndex = 3
        Me.P_Zoho.Text = "ExpandCollapsePanel4"
        '
        'B_Zoho
        '
        Me.B_Zoho.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Zoho.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Zoho.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Zoho.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_Zoho.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Zoho.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Zoho.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_Zoho.Location = New System.Drawing.Point(45, 66)
        Me.B_Zoho.Name = "B_Zoho"
        Me.B_Zoho.Size = New System.Drawing.Size(91, 26)
        Me.B_Zoho.TabIndex = 93
        Me.B_Zoho.Text = "Login"
        Me.B_Zoho.UseVisualStyleBackColor = False
        '
        'T_Zoho_Token
        '
        Me.T_Zoho_Token.AutoCompleteCustomSource = Nothing
        Me.T_Zoho_Token.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Zoho_Token.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Zoho_Token.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Zoho_Token.ButtonBorderSize = 0
        Me.T_Zoho_Token.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Zoho_Token.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Zoho_Token.ButtonVisible = True
        Me.T_Zoho_Token.FilledButtonImage = My.Resources.Resources.zoho_16
        Me.T_Zoho_Token.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Zoho_Token.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Zoho_Token.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Zoho_Token.Location = New System.Drawing.Point(7, 31)
        Me.T_Zoho_Token.MaxLength = 32767
        Me.T_Zoho_Token.MultiLine = False
        Me.T_Zoho_Token.Name = "T_Zoho_Token"
        Me.T_Zoho_Token.ReadOnly = False
        Me.T_Zoho_Token.Size = New System.Drawing.Size(168, 29)
        Me.T_Zoho_Token.TabIndex = 92
        Me.T_Zoho_Token.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Zoho_Token.ToolTipButton = "Get Your AccessToken"
        Me.T_Zoho_Token.ToolTipTextbox = ""
        Me.T_Zoho_Token.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Zoho_Token.UseSystemPasswordChar = False
        Me.T_Zoho_Token.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Zoho_Token.WaterMarkText = "Get AccessToken..."
        '
        'P_pCloud
        '
        Me.P_pCloud.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_pCloud.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_pCloud.BorderColor = System.Drawing.Color.Gray
        Me.P_pCloud.Controls.Add(Me.B_pCloud)
        Me.P_pCloud.Controls.Add(Me.T_Pcloud_Pass)
        Me.P_pCloud.Controls.Add(Me.T_Pcloud_User)
        Me.P_pCloud.Expanded = False
        Me.P_pCloud.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_pCloud.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_pCloud.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_pCloud.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_pCloud.HeaderHasBackColor = True
        Me.P_pCloud.HeaderHotIcon = CType(resources.GetObject("P_pCloud.HeaderHotIcon"), System.Drawing.Image)
        Me.P_pCloud.HeaderIcon = My.Resources.Resources.pcloud_16
        Me.P_pCloud.HeaderText = "pCloud.com"
        Me.P_pCloud.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_pCloud.IconCollapse = CType(resources.GetObject("P_pCloud.IconCollapse"), System.Drawing.Image)
        Me.P_pCloud.IconExpand = CType(resources.GetObject("P_pCloud.IconExpand"), System.Drawing.Image)
        Me.P_pCloud.Location = New System.Drawing.Point(3, 114)
        Me.P_pCloud.Name = "P_pCloud"
        Me.P_pCloud.RoundCornerRadius = 8
        Me.P_pCloud.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.P_pCloud.SeparatorColor = System.Drawing.Color.Gray
        Me.P_pCloud.Size = New System.Drawing.Size(182, 25)
        Me.P_pCloud.TabIndex = 4
        '
        'B_pCloud
        '
        Me.B_pCloud.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_pCloud.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_pCloud.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_pCloud.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_pCloud.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_pCloud.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_pCloud.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_pCloud.Location = New System.Drawing.Point(46, 101)
        Me.B_pCloud.Name = "B_pCloud"
        Me.B_pCloud.Size = New System.Drawing.Size(91, 26)
        Me.B_pCloud.TabIndex = 93
        Me.B_pCloud.Text = "Login"
        Me.B_pCloud.UseVisualStyleBackColor = False
        '
        'T_Pcloud_Pass
        '
        Me.T_Pcloud_Pass.AutoCompleteCustomSource = Nothing
        Me.T_Pcloud_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Pcloud_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Pcloud_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Pcloud_Pass.ButtonBorderSize = 0
        Me.T_Pcloud_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Pcloud_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Pcloud_Pass.ButtonVisible = False
        Me.T_Pcloud_Pass.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_Pcloud_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Pcloud_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Pcloud_Pass.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Pcloud_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_Pcloud_Pass.MaxLength = 32767
        Me.T_Pcloud_Pass.MultiLine = False
        Me.T_Pcloud_Pass.Name = "T_Pcloud_Pass"
        Me.T_Pcloud_Pass.ReadOnly = False
        Me.T_Pcloud_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_Pcloud_Pass.TabIndex = 92
        Me.T_Pcloud_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Pcloud_Pass.ToolTipButton = ""
        Me.T_Pcloud_Pass.ToolTipTextbox = "Password"
        Me.T_Pcloud_Pass.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Pcloud_Pass.UseSystemPasswordChar = False
        Me.T_Pcloud_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Pcloud_Pass.WaterMarkText = "Password..."
        '
        'T_Pcloud_User
        '
        Me.T_Pcloud_User.AutoCompleteCustomSource = Nothing
        Me.T_Pcloud_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Pcloud_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Pcloud_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Pcloud_User.ButtonBorderSize = 0
        Me.T_Pcloud_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Pcloud_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Pcloud_User.ButtonVisible = False
        Me.T_Pcloud_User.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_Pcloud_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Pcloud_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Pcloud_User.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Pcloud_User.Location = New System.Drawing.Point(7, 31)
        Me.T_Pcloud_User.MaxLength = 32767
        Me.T_Pcloud_User.MultiLine = False
        Me.T_Pcloud_User.Name = "T_Pcloud_User"
        Me.T_Pcloud_User.ReadOnly = False
        Me.T_Pcloud_User.Size = New System.Drawing.Size(168, 29)
        Me.T_Pcloud_User.TabIndex = 91
        Me.T_Pcloud_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Pcloud_User.ToolTipButton = ""
        Me.T_Pcloud_User.ToolTipTextbox = "Username"
        Me.T_Pcloud_User.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Pcloud_User.UseSystemPasswordChar = False
        Me.T_Pcloud_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Pcloud_User.WaterMarkText = "Username..."
        '
        'P_Solnenex
        '
        Me.P_Solnenex.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_Solnenex.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_Solnenex.BorderColor = System.Drawing.Color.Gray
        Me.P_Solnenex.Controls.Add(Me.T_Solnenex_Room)
        Me.P_Solnenex.Controls.Add(Me.B_Solnenex)
        Me.P_Solnenex.Controls.Add(Me.T_Solnenex_Pass)
        Me.P_Solnenex.Controls.Add(Me.T_Solnenex_User)
        Me.P_Solnenex.Expanded = False
        Me.P_Solnenex.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_Solnenex.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_Solnenex.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_Solnenex.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_Solnenex.HeaderHasBackColor = True
        Me.P_Solnenex.HeaderHotIcon = CType(resources.GetObject("P_Solnenex.HeaderHotIcon"), System.Drawing.Image)
        Me.P_Solnenex.HeaderIcon = My.Resources.Resources.solnenex_16
        Me.P_Solnenex.HeaderText = "Solnenex.team"
        Me.P_Solnenex.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_Solnenex.IconCollapse = CType(resources.GetObject("P_Solnenex.IconCollapse"), System.Drawing.Image)
        Me.P_Solnenex.IconExpand = CType(resources.GetObject("P_Solnenex.IconExpand"), System.Drawing.Image)
        Me.P_Solnenex.Location = New System.Drawing.Point(191, 114)
        Me.P_Solnenex.Name = "P_Solnenex"
        Me.P_Solnenex.RoundCornerRadius = 8
        Me.P_Solnenex.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.P_Solnenex.SeparatorColor = System.Drawing.Color.Gray
        Me.P_Solnenex.Size = New System.Drawing.Size(182, 25)
        Me.P_Solnenex.TabIndex = 5
        Me.P_Solnenex.Text = "ExpandCollapsePanel6"
        '
        'T_Solnenex_Room
        '
        Me.T_Solnenex_Room.AutoCompleteCustomSource = Nothing
        Me.T_Solnenex_Room.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Solnenex_Room.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Solnenex_Room.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Solnenex_Room.ButtonBorderSize = 0
        Me.T_Solnenex_Room.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Solnenex_Room.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Solnenex_Room.ButtonVisible = False
        Me.T_Solnenex_Room.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_Solnenex_Room.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Solnenex_Room.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Solnenex_Room.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Solnenex_Room.Location = New System.Drawing.Point(7, 101)
        Me.T_Solnenex_Room.MaxLength = 32767
        Me.T_Solnenex_Room.MultiLine = False
        Me.T_Solnenex_Room.Name = "T_Solnenex_Room"
        Me.T_Solnenex_Room.ReadOnly = False
        Me.T_Solnenex_Room.Size = New System.Drawing.Size(71, 29)
        Me.T_Solnenex_Room.TabIndex = 97
        Me.T_Solnenex_Room.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Solnenex_Room.ToolTipButton = ""
        Me.T_Solnenex_Room.ToolTipTextbox = "Data Room"
        Me.T_Solnenex_Room.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Solnenex_Room.UseSystemPasswordChar = False
        Me.T_Solnenex_Room.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Solnenex_Room.WaterMarkText = "Room..."
        '
        'B_Solnenex
        '
        Me.B_Solnenex.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Solnenex.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Solnenex.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Solnenex.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_Solnenex.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Solnenex.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Solnenex.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_Solnenex.Location = New System.Drawing.Point(84, 101)
        Me.B_Solnenex.Name = "B_Solnenex"
        Me.B_Solnenex.Size = New System.Drawing.Size(91, 26)
        Me.B_Solnenex.TabIndex = 96
        Me.B_Solnenex.Text = "Login"
        Me.B_Solnenex.UseVisualStyleBackColor = False
        '
        'T_Solnenex_Pass
        '
        Me.T_Solnenex_Pass.AutoCompleteCustomSource = Nothing
        Me.T_Solnenex_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Solnenex_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Solnenex_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Solnenex_Pass.ButtonBorderSize = 0
        Me.T_Solnenex_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Solnenex_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Solnenex_Pass.ButtonVisible = False
        Me.T_Solnenex_Pass.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_Solnenex_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Solnenex_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Solnenex_Pass.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Solnenex_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_Solnenex_Pass.MaxLength = 32767
        Me.T_Solnenex_Pass.MultiLine = False
        Me.T_Solnenex_Pass.Name = "T_Solnenex_Pass"
        Me.T_Solnenex_Pass.ReadOnly = False
        Me.T_Solnenex_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_Solnenex_Pass.TabIndex = 95
        Me.T_Solnenex_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Solnenex_Pass.ToolTipButton = ""
        Me.T_Solnenex_Pass.ToolTipTextbox = "Password"
        Me.T_Solnenex_Pass.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Solnenex_Pass.UseSystemPasswordChar = False
        Me.T_Solnenex_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Solnenex_Pass.WaterMarkText = "Password..."
        '
        'T_Solnenex_User
        '
        Me.T_Solnenex_User.AutoCompleteCustomSource = Nothing
        Me.T_Solnenex_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Solnenex_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Solnenex_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Solnenex_User.ButtonBorderSize = 0
        Me.T_Solnenex_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Solnenex_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Solnenex_User.ButtonVisible = False
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
