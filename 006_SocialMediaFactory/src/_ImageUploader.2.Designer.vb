Partial Class _ImageUploader
    Inherits System.Windows.Forms.Form

    'NOTE: the Windows Form Designer requires the following procedure
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.L_apptitle = New System.Windows.Forms.Label()
        Me.P_t = New System.Windows.Forms.Panel()
        Me.P_TITLE = New System.Windows.Forms.Panel()
        Me.B_Minimize = New System.Windows.Forms.Button()
        Me.Button_close = New System.Windows.Forms.Button()
        Me.P_d = New System.Windows.Forms.Panel()
        Me.P_u = New System.Windows.Forms.Panel()
        Me.P_r = New System.Windows.Forms.Panel()
        Me.P_l = New System.Windows.Forms.Panel()
        Me.ToolStrip_upload2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.B_AddImagesFromPDF = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Webpage2Img = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_BannerImage = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_GifImage = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_VideoFrames = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_ClipboardImage = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GB_ShareOutput = New SocialMedia_Factory.GlassButton()
        Me.GB_OpenInputFolder = New SocialMedia_Factory.GlassButton()
        Me.B_CopyOutputUrl = New SocialMedia_Factory.GlassButton()
        Me.GB_SaveInputImg = New SocialMedia_Factory.GlassButton()
        Me.B_SendToCloud = New SocialMedia_Factory.GlassButton()
        Me.TSB_AddlocalImagePath = New SocialMedia_Factory.GlassButton()
        Me.TSB_AddImageUrl = New SocialMedia_Factory.GlassButton()
        Me.TSB_AddlocalFolderImagePath = New SocialMedia_Factory.GlassButton()
        Me.TSB_AddImageFromCloud = New SocialMedia_Factory.GlassButton()
        Me.TSB_AddImageFromWebPage = New SocialMedia_Factory.GlassButton()
        Me.TSB_AddlocalZipPath = New SocialMedia_Factory.GlassButton()
        Me.TSB_MultiVideoThumbnail = New SocialMedia_Factory.GlassButton()
        Me.B_AddMenu = New SocialMedia_Factory.GlassButton()
        Me.GB_SaveAllCheckedInputImgs = New SocialMedia_Factory.GlassButton()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_StartAll = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_ApplyManipulationForAllCheckedImages = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ManipulationSettings = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_ClearList = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.B_OpenInGalary = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.CB_GetImageSize = New SocialMedia_Factory.UploadBasketButton()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.CB_Shorten = New SocialMedia_Factory.UploadBasketButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.P_Footer = New System.Windows.Forms.Panel()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.ProgressIndicator1 = New SocialMedia_Factory.ProgressIndicator()
        Me.P_f = New System.Windows.Forms.Panel()
        Me.L_SpeedMeter = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Col_CB = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Col_servers = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Col_imglocation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_size = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_progress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_percentage = New SocialMedia_Factory.DataGridViewProgressColumn()
        Me.Col_output = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_ApplyManipulation = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Col_start = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Col_cancel = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewProgressColumn1 = New SocialMedia_Factory.DataGridViewProgressColumn()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.P_seprit5 = New System.Windows.Forms.Panel()
        Me.P_seprit3 = New System.Windows.Forms.Label()
        Me.P_seprit4 = New System.Windows.Forms.Panel()
        Me.P_seprit6 = New System.Windows.Forms.Panel()
        Me.P_seprit2 = New System.Windows.Forms.Panel()
        Me.P_seprit = New System.Windows.Forms.Label()
        Me.ToolStrip_upload = New System.Windows.Forms.Panel()
        Me.AddMenu1 = New SocialMedia_Factory.ColoredContextMenuStrip()
        Me.AddLocalImagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddImageUrlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddLocalImagesFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddImagesFromYourCloudToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddImageFromWebPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddImagesFromZipToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddImagesFromPdfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Webpage2ImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.HistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.P_TITLE.SuspendLayout()
        Me.ToolStrip_upload2.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.P_Footer.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.ToolStrip_upload.SuspendLayout()
        Me.AddMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_apptitle
        '
        Me.L_apptitle.AutoSize = True
        Me.L_apptitle.BackColor = System.Drawing.Color.Transparent
        Me.L_apptitle.Font = New System.Drawing.Font("Segoe UI", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_apptitle.ForeColor = System.Drawing.Color.White
        Me.L_apptitle.Location = New System.Drawing.Point(10, 0)
        Me.L_apptitle.Name = "L_apptitle"
        Me.L_apptitle.Size = New System.Drawing.Size(133, 23)
        Me.L_apptitle.TabIndex = 2
        Me.L_apptitle.Text = "Image Uploader"
        '
        'P_t
        '
        Me.P_t.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_t.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_t.Location = New System.Drawing.Point(0, 26)
        Me.P_t.Name = "P_t"
        Me.P_t.Size = New System.Drawing.Size(888, 1)
        Me.P_t.TabIndex = 12
        '
        'P_TITLE
        '
        Me.P_TITLE.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.P_TITLE.Controls.Add(Me.B_Minimize)
        Me.P_TITLE.Controls.Add(Me.L_apptitle)
        Me.P_TITLE.Controls.Add(Me.P_t)
        Me.P_TITLE.Controls.Add(Me.Button_close)
        Me.P_TITLE.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_TITLE.Location = New System.Drawing.Point(2, 2)
        Me.P_TITLE.Name = "P_TITLE"
        Me.P_TITLE.Size = New System.Drawing.Size(888, 27)
        Me.P_TITLE.TabIndex = 102
        '
        'B_Minimize
        '
        Me.B_Minimize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_Minimize.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.B_Minimize.BackgroundImage = My.Resources.Resources.sortdown20
        Me.B_Minimize.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.B_Minimize.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Minimize.FlatAppearance.BorderSize = 0
        Me.B_Minimize.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGray
        Me.B_Minimize.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightGray
        Me.B_Minimize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Minimize.Location = New System.Drawing.Point(810, 0)
        Me.B_Minimize.Name = "B_Minimize"
        Me.B_Minimize.Size = New System.Drawing.Size(25, 26)
        Me.B_Minimize.TabIndex = 16
        Me.B_Minimize.UseVisualStyleBackColor = False
        '
        'Button_close
        '
        Me.Button_close.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_close.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.Button_close.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_close.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.Button_close.FlatAppearance.BorderSize = 0
        Me.Button_close.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(15, Byte), Integer))
        Me.Button_close.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Button_close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_close.Image = My.Resources.Resources.CloseW20
        Me.Button_close.Location = New System.Drawing.Point(839, 0)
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
        Me.P_d.Location = New System.Drawing.Point(2, 493)
        Me.P_d.Name = "P_d"
        Me.P_d.Size = New System.Drawing.Size(888, 2)
        Me.P_d.TabIndex = 101
        '
        'P_u
        '
        Me.P_u.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_u.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_u.Location = New System.Drawing.Point(2, 0)
        Me.P_u.Name = "P_u"
        Me.P_u.Size = New System.Drawing.Size(888, 2)
        Me.P_u.TabIndex = 100
        '
        'P_r
        '
        Me.P_r.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.P_r.Location = New System.Drawing.Point(890, 0)
        Me.P_r.Name = "P_r"
        Me.P_r.Size = New System.Drawing.Size(2, 495)
        Me.P_r.TabIndex = 99
        '
        'P_l
        '
        Me.P_l.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_l.Dock = System.Windows.Forms.DockStyle.Left
        Me.P_l.Location = New System.Drawing.Point(0, 0)
        Me.P_l.Name = "P_l"
        Me.P_l.Size = New System.Drawing.Size(2, 495)
        Me.P_l.TabIndex = 98
        '
        'ToolStrip_upload2
        '
        Me.ToolStrip_upload2.AutoSize = False
        Me.ToolStrip_upload2.BackColor = System.Drawing.Color.White
        Me.ToolStrip_upload2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip_upload2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator12, Me.B_AddImagesFromPDF, Me.ToolStripSeparator6, Me.TSB_Webpage2Img, Me.ToolStripSeparator7, Me.TSB_BannerImage, Me.ToolStripSeparator18, Me.TSB_GifImage, Me.ToolStripSeparator20, Me.TSB_VideoFrames, Me.ToolStripSeparator25, Me.TSB_ClipboardImage})
        Me.ToolStrip_upload2.Location = New System.Drawing.Point(2, 54)
        Me.ToolStrip_upload2.Name = "ToolStrip_upload2"
        Me.ToolStrip_upload2.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip_upload2.Size = New System.Drawing.Size(888, 28)
        Me.ToolStrip_upload2.TabIndex = 105
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 28)
        '
        'B_AddImagesFromPDF
        '
        Me.B_AddImagesFromPDF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.B_AddImagesFromPDF.Image = My.Resources.Resources.pdf_20
        Me.B_AddImagesFromPDF.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_AddImagesFromPDF.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_AddImagesFromPDF.Name = "B_AddImagesFromPDF"
        Me.B_AddImagesFromPDF.Size = New System.Drawing.Size(88, 25)
        Me.B_AddImagesFromPDF.Text = "PDF image"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 28)
        '
        'TSB_Webpage2Img
        '
        Me.TSB_Webpage2Img.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_Webpage2Img.Image = My.Resources.Resources.codefile_20
        Me.TSB_Webpage2Img.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_Webpage2Img.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Webpage2Img.Name = "TSB_Webpage2Img"
        Me.TSB_Webpage2Img.Size = New System.Drawing.Size(116, 25)
        Me.TSB_Webpage2Img.Text = "Website capture"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 28)
        '
        'TSB_BannerImage
        '
        Me.TSB_BannerImage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_BannerImage.Image = My.Resources.Resources.thumbnails_20
        Me.TSB_BannerImage.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_BannerImage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_BannerImage.Name = "TSB_BannerImage"
        Me.TSB_BannerImage.Size = New System.Drawing.Size(104, 25)
        Me.TSB_BannerImage.Text = "Banner image"
        Me.TSB_BannerImage.ToolTipText = "Multi images in one"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 28)
        '
        'TSB_GifImage
        '
        Me.TSB_GifImage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_GifImage.Image = My.Resources.Resources.stream_20
        Me.TSB_GifImage.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_GifImage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_GifImage.Name = "TSB_GifImage"
        Me.TSB_GifImage.Size = New System.Drawing.Size(84, 25)
        Me.TSB_GifImage.Text = "GIF Image"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(6, 28)
        '
        'TSB_VideoFrames
        '
        Me.TSB_VideoFrames.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_VideoFrames.Image = My.Resources.Resources.videoframes_20
        Me.TSB_VideoFrames.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_VideoFrames.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_VideoFrames.Name = "TSB_VideoFrames"
        Me.TSB_VideoFrames.Size = New System.Drawing.Size(100, 25)
        Me.TSB_VideoFrames.Text = "Video frames"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(6, 28)
        '
        'TSB_ClipboardImage
        '
        Me.TSB_ClipboardImage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_ClipboardImage.Image = My.Resources.Resources.paste_20
        Me.TSB_ClipboardImage.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_ClipboardImage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ClipboardImage.Name = "TSB_ClipboardImage"
        Me.TSB_ClipboardImage.Size = New System.Drawing.Size(119, 25)
        Me.TSB_ClipboardImage.Text = "Clipboard image"
        Me.TSB_ClipboardImage.ToolTipText = "Paste Clipboard image"
        '
        'GB_ShareOutput
        '
        Me.GB_ShareOutput.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GB_ShareOutput.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GB_ShareOutput.Dock = System.Windows.Forms.DockStyle.Left
        Me.GB_ShareOutput.Enabled = False
        Me.GB_ShareOutput.GlowColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GB_ShareOutput.Image = My.Resources.Resources.connect_16
        Me.GB_ShareOutput.InnerBorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GB_ShareOutput.Location = New System.Drawing.Point(239, 0)
        Me.GB_ShareOutput.Name = "GB_ShareOutput"
        Me.GB_ShareOutput.OuterBorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GB_ShareOutput.ShineColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GB_ShareOutput.Size = New System.Drawing.Size(30, 20)
        Me.GB_ShareOutput.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.GB_ShareOutput, "Share Output Url")
        '
        'GB_OpenInputFolder
        '
        Me.GB_OpenInputFolder.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GB_OpenInputFolder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GB_OpenInputFolder.Dock = System.Windows.Forms.DockStyle.Left
        Me.GB_OpenInputFolder.Enabled = False
        Me.GB_OpenInputFolder.GlowColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GB_OpenInputFolder.Image = My.Resources.Resources.openedfolder_16
        Me.GB_OpenInputFolder.InnerBorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GB_OpenInputFolder.Location = New System.Drawing.Point(40, 0)
        Me.GB_OpenInputFolder.Name = "GB_OpenInputFolder"
        Me.GB_OpenInputFolder.OuterBorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GB_OpenInputFolder.ShineColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GB_OpenInputFolder.Size = New System.Drawing.Size(30, 20)
        Me.GB_OpenInputFolder.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.GB_OpenInputFolder, "Open Input Folder")
        '
        'B_CopyOutputUrl
        '
        Me.B_CopyOutputUrl.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_CopyOutputUrl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_CopyOutputUrl.Dock = System.Windows.Forms.DockStyle.Left
        Me.B_CopyOutputUrl.Enabled = False
        Me.B_CopyOutputUrl.GlowColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_CopyOutputUrl.Image = My.Resources.Resources.copytclipboard_16
        Me.B_CopyOutputUrl.InnerBorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_CopyOutputUrl.Location = New System.Drawing.Point(208, 0)
        Me.B_CopyOutputUrl.Name = "B_CopyOutputUrl"
        Me.B_CopyOutputUrl.OuterBorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_CopyOutputUrl.ShineColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_CopyOutputUrl.Size = New System.Drawing.Size(30, 20)
        Me.B_CopyOutputUrl.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.B_CopyOutputUrl, "Copy Output Url")
        '
        'GB_SaveInputImg
        '
        Me.GB_SaveInputImg.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GB_SaveInputImg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GB_SaveInputImg.Dock = System.Windows.Forms.DockStyle.Left
        Me.GB_SaveInputImg.Enabled = False
        Me.GB_SaveInputImg.GlowColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GB_SaveInputImg.Image = My.Resources.Resources.Ssave_16
        Me.GB_SaveInputImg.InnerBorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GB_SaveInputImg.Location = New System.Drawing.Point(71, 0)
        Me.GB_SaveInputImg.Name = "GB_SaveInputImg"
        Me.GB_SaveInputImg.OuterBorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GB_SaveInputImg.ShineColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GB_SaveInputImg.Size = New System.Drawing.Size(30, 20)
        Me.GB_SaveInputImg.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.GB_SaveInputImg, "Save Input Image")
        '
        'B_SendToCloud
        '
        Me.B_SendToCloud.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_SendToCloud.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_SendToCloud.Dock = System.Windows.Forms.DockStyle.Left
        Me.B_SendToCloud.Enabled = False
        Me.B_SendToCloud.GlowColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_SendToCloud.Image = My.Resources.Resources.cloudaccess_16
        Me.B_SendToCloud.InnerBorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_SendToCloud.Location = New System.Drawing.Point(133, 0)
        Me.B_SendToCloud.Name = "B_SendToCloud"
        Me.B_SendToCloud.OuterBorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_SendToCloud.ShineColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_SendToCloud.Size = New System.Drawing.Size(30, 20)
        Me.B_SendToCloud.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.B_SendToCloud, "Export Input Image To Cloud")
        '
        'TSB_AddlocalImagePath
        '
        Me.TSB_AddlocalImagePath.BackColor = System.Drawing.Color.White
        Me.TSB_AddlocalImagePath.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TSB_AddlocalImagePath.Dock = System.Windows.Forms.DockStyle.Left
        Me.TSB_AddlocalImagePath.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSB_AddlocalImagePath.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_AddlocalImagePath.GlowColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TSB_AddlocalImagePath.Image = My.Resources.Resources.add_image_20
        Me.TSB_AddlocalImagePath.InnerBorderColor = System.Drawing.Color.White
        Me.TSB_AddlocalImagePath.Location = New System.Drawing.Point(50, 0)
        Me.TSB_AddlocalImagePath.Name = "TSB_AddlocalImagePath"
        Me.TSB_AddlocalImagePath.Size = New System.Drawing.Size(106, 25)
        Me.TSB_AddlocalImagePath.TabIndex = 1
        Me.TSB_AddlocalImagePath.Text = "Local image"
        Me.TSB_AddlocalImagePath.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.TSB_AddlocalImagePath, "Local image")
        '
        'TSB_AddImageUrl
        '
        Me.TSB_AddImageUrl.BackColor = System.Drawing.Color.White
        Me.TSB_AddImageUrl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TSB_AddImageUrl.Dock = System.Windows.Forms.DockStyle.Left
        Me.TSB_AddImageUrl.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSB_AddImageUrl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_AddImageUrl.GlowColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TSB_AddImageUrl.Image = My.Resources.Resources.add_link_20
        Me.TSB_AddImageUrl.InnerBorderColor = System.Drawing.Color.White
        Me.TSB_AddImageUrl.Location = New System.Drawing.Point(156, 0)
        Me.TSB_AddImageUrl.Name = "TSB_AddImageUrl"
        Me.TSB_AddImageUrl.Size = New System.Drawing.Size(112, 25)
        Me.TSB_AddImageUrl.TabIndex = 2
        Me.TSB_AddImageUrl.Text = "Remote image"
        Me.TSB_AddImageUrl.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.TSB_AddImageUrl, "Remote image")
        '
        'TSB_AddlocalFolderImagePath
        '
        Me.TSB_AddlocalFolderImagePath.BackColor = System.Drawing.Color.White
        Me.TSB_AddlocalFolderImagePath.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TSB_AddlocalFolderImagePath.Dock = System.Windows.Forms.DockStyle.Left
        Me.TSB_AddlocalFolderImagePath.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSB_AddlocalFolderImagePath.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_AddlocalFolderImagePath.GlowColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TSB_AddlocalFolderImagePath.Image = My.Resources.Resources.add_folder_20
        Me.TSB_AddlocalFolderImagePath.InnerBorderColor = System.Drawing.Color.White
        Me.TSB_AddlocalFolderImagePath.Location = New System.Drawing.Point(268, 0)
        Me.TSB_AddlocalFolderImagePath.Name = "TSB_AddlocalFolderImagePath"
        Me.TSB_AddlocalFolderImagePath.Size = New System.Drawing.Size(114, 25)
        Me.TSB_AddlocalFolderImagePath.TabIndex = 3
        Me.TSB_AddlocalFolderImagePath.Text = "Folder images"
        Me.TSB_AddlocalFolderImagePath.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.TSB_AddlocalFolderImagePath, "Folder images")
        '
        'TSB_AddImageFromCloud
        '
        Me.TSB_AddImageFromCloud.BackColor = System.Drawing.Color.White
        Me.TSB_AddImageFromCloud.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TSB_AddImageFromCloud.Dock = System.Windows.Forms.DockStyle.Left
        Me.TSB_AddImageFromCloud.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSB_AddImageFromCloud.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_AddImageFromCloud.GlowColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TSB_AddImageFromCloud.Image = My.Resources.Resources.icons8_light_snow_20
        Me.TSB_AddImageFromCloud.InnerBorderColor = System.Drawing.Color.White
        Me.TSB_AddImageFromCloud.Location = New System.Drawing.Point(382, 0)
        Me.TSB_AddImageFromCloud.Name = "TSB_AddImageFromCloud"
        Me.TSB_AddImageFromCloud.Size = New System.Drawing.Size(106, 25)
        Me.TSB_AddImageFromCloud.TabIndex = 4
        Me.TSB_AddImageFromCloud.Text = "Cloud image"
        Me.TSB_AddImageFromCloud.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.TSB_AddImageFromCloud, "Cloud image")
        '
        'TSB_AddImageFromWebPage
        '
        Me.TSB_AddImageFromWebPage.BackColor = System.Drawing.Color.White
        Me.TSB_AddImageFromWebPage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TSB_AddImageFromWebPage.Dock = System.Windows.Forms.DockStyle.Left
        Me.TSB_AddImageFromWebPage.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSB_AddImageFromWebPage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_AddImageFromWebPage.GlowColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TSB_AddImageFromWebPage.Image = My.Resources.Resources.web_design_20
        Me.TSB_AddImageFromWebPage.InnerBorderColor = System.Drawing.Color.White
        Me.TSB_AddImageFromWebPage.Location = New System.Drawing.Point(488, 0)
        Me.TSB_AddImageFromWebPage.Name = "TSB_AddImageFromWebPage"
        Me.TSB_AddImageFromWebPage.Size = New System.Drawing.Size(126, 25)
        Me.TSB_AddImageFromWebPage.TabIndex = 5
        Me.TSB_AddImageFromWebPage.Text = "Webpage images"
        Me.TSB_AddImageFromWebPage.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.TSB_AddImageFromWebPage, "Webpage images")
        '
        'TSB_AddlocalZipPath
        '
        Me.TSB_AddlocalZipPath.BackColor = System.Drawing.Color.White
        Me.TSB_AddlocalZipPath.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TSB_AddlocalZipPath.Dock = System.Windows.Forms.DockStyle.Left
        Me.TSB_AddlocalZipPath.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSB_AddlocalZipPath.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_AddlocalZipPath.GlowColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TSB_AddlocalZipPath.Image = My.Resources.Resources.zip_20
        Me.TSB_AddlocalZipPath.InnerBorderColor = System.Drawing.Color.White
        Me.TSB_AddlocalZipPath.Location = New System.Drawing.Point(614, 0)
        Me.TSB_AddlocalZipPath.Name = "TSB_AddlocalZipPath"
        Me.TSB_AddlocalZipPath.Size = New System.Drawing.Size(106, 25)
        Me.TSB_AddlocalZipPath.TabIndex = 6
        Me.TSB_AddlocalZipPath.Text = "Zip images"
        Me.TSB_AddlocalZipPath.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.TSB_AddlocalZipPath, "Zip images")
        '
        'TSB_MultiVideoThumbnail
        '
        Me.TSB_MultiVideoThumbnail.BackColor = System.Drawing.Color.White
        Me.TSB_MultiVideoThumbnail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TSB_MultiVideoThumbnail.Dock = System.Windows.Forms.DockStyle.Left
        Me.TSB_MultiVideoThumbnail.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSB_MultiVideoThumbnail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_MultiVideoThumbnail.GlowColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TSB_MultiVideoThumbnail.Image = My.Resources.Resources.mediumicons_20
        Me.TSB_MultiVideoThumbnail.InnerBorderColor = System.Drawing.Color.White
        Me.TSB_MultiVideoThumbnail.Location = New System.Drawing.Point(720, 0)
        Me.TSB_MultiVideoThumbnail.Name = "TSB_MultiVideoThumbnail"
        Me.TSB_MultiVideoThumbnail.Size = New System.Drawing.Size(153, 25)
        Me.TSB_MultiVideoThumbnail.TabIndex = 7
        Me.TSB_MultiVideoThumbnail.Text = "MultiVideoThumbnail"
        Me.TSB_MultiVideoThumbnail.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.TSB_MultiVideoThumbnail, "Multi Video Thumbnail")
        '
        'B_AddMenu
        '
        Me.B_AddMenu.BackColor = System.Drawing.Color.White
        Me.B_AddMenu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_AddMenu.Dock = System.Windows.Forms.DockStyle.Left
        Me.B_AddMenu.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.B_AddMenu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_AddMenu.GlowColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.B_AddMenu.InnerBorderColor = System.Drawing.Color.White
        Me.B_AddMenu.Location = New System.Drawing.Point(0, 0)
        Me.B_AddMenu.Name = "B_AddMenu"
        Me.B_AddMenu.Size = New System.Drawing.Size(50, 25)
        Me.B_AddMenu.TabIndex = 8
        Me.B_AddMenu.Text = "Add"
        Me.B_AddMenu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.B_AddMenu, "Local image")
        '
        'GB_SaveAllCheckedInputImgs
        '
        Me.GB_SaveAllCheckedInputImgs.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GB_SaveAllCheckedInputImgs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GB_SaveAllCheckedInputImgs.Dock = System.Windows.Forms.DockStyle.Left
        Me.GB_SaveAllCheckedInputImgs.Enabled = False
        Me.GB_SaveAllCheckedInputImgs.GlowColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GB_SaveAllCheckedInputImgs.Image = My.Resources.Resources.checkall_16
        Me.GB_SaveAllCheckedInputImgs.InnerBorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GB_SaveAllCheckedInputImgs.Location = New System.Drawing.Point(102, 0)
        Me.GB_SaveAllCheckedInputImgs.Name = "GB_SaveAllCheckedInputImgs"
        Me.GB_SaveAllCheckedInputImgs.OuterBorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GB_SaveAllCheckedInputImgs.ShineColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GB_SaveAllCheckedInputImgs.Size = New System.Drawing.Size(30, 20)
        Me.GB_SaveAllCheckedInputImgs.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.GB_SaveAllCheckedInputImgs, "Save All Checked Input Images")
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.BackColor = System.Drawing.Color.White
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator13, Me.TSB_StartAll, Me.ToolStripSeparator8, Me.TSB_ApplyManipulationForAllCheckedImages, Me.TSB_ManipulationSettings, Me.ToolStripSeparator9, Me.TSB_ClearList, Me.ToolStripSeparator10, Me.B_OpenInGalary, Me.ToolStripSeparator11, Me.CB_GetImageSize, Me.ToolStripSeparator21, Me.ToolStripSeparator24, Me.CB_Shorten})
        Me.ToolStrip2.Location = New System.Drawing.Point(2, 82)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip2.Size = New System.Drawing.Size(888, 28)
        Me.ToolStrip2.TabIndex = 106
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 28)
        '
        'TSB_StartAll
        '
        Me.TSB_StartAll.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_StartAll.Image = My.Resources.Resources.Start_20
        Me.TSB_StartAll.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_StartAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_StartAll.Name = "TSB_StartAll"
        Me.TSB_StartAll.Size = New System.Drawing.Size(118, 25)
        Me.TSB_StartAll.Text = "Start All Uploads"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 28)
        '
        'TSB_ApplyManipulationForAllCheckedImages
        '
        Me.TSB_ApplyManipulationForAllCheckedImages.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_ApplyManipulationForAllCheckedImages.Image = My.Resources.Resources.editimage_20
        Me.TSB_ApplyManipulationForAllCheckedImages.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_ApplyManipulationForAllCheckedImages.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ApplyManipulationForAllCheckedImages.Name = "TSB_ApplyManipulationForAllCheckedImages"
        Me.TSB_ApplyManipulationForAllCheckedImages.Size = New System.Drawing.Size(147, 25)
        Me.TSB_ApplyManipulationForAllCheckedImages.Text = "Manipulate all images"
        Me.TSB_ApplyManipulationForAllCheckedImages.ToolTipText = "Apply manipulation for all images"
        '
        'TSB_ManipulationSettings
        '
        Me.TSB_ManipulationSettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_ManipulationSettings.Image = My.Resources.Resources.imgSetting_20
        Me.TSB_ManipulationSettings.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_ManipulationSettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ManipulationSettings.Name = "TSB_ManipulationSettings"
        Me.TSB_ManipulationSettings.Size = New System.Drawing.Size(24, 25)
        Me.TSB_ManipulationSettings.ToolTipText = "Manipulation settings"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 28)
        '
        'TSB_ClearList
        '
        Me.TSB_ClearList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_ClearList.Image = My.Resources.Resources.broom_20
        Me.TSB_ClearList.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSB_ClearList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ClearList.Name = "TSB_ClearList"
        Me.TSB_ClearList.Size = New System.Drawing.Size(79, 25)
        Me.TSB_ClearList.Text = "Clear List"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 28)
        '
        'B_OpenInGalary
        '
        Me.B_OpenInGalary.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.B_OpenInGalary.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.B_OpenInGalary.Image = My.Resources.Resources.gallery_20
        Me.B_OpenInGalary.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_OpenInGalary.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_OpenInGalary.Name = "B_OpenInGalary"
        Me.B_OpenInGalary.Size = New System.Drawing.Size(24, 25)
        Me.B_OpenInGalary.Text = "Open images in gallery"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 28)
        '
        'CB_GetImageSize
        '
        Me.CB_GetImageSize.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.CB_GetImageSize.CheckOnClick = True
        Me.CB_GetImageSize.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CB_GetImageSize.Image = My.Resources.Resources.toggle_off_20
        Me.CB_GetImageSize.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CB_GetImageSize.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CB_GetImageSize.Name = "CB_GetImageSize"
        Me.CB_GetImageSize.Size = New System.Drawing.Size(24, 25)
        Me.CB_GetImageSize.Text = "Show Image Size"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(6, 28)
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(6, 28)
        '
        'CB_Shorten
        '
        Me.CB_Shorten.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.CB_Shorten.CheckOnClick = True
        Me.CB_Shorten.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CB_Shorten.Image = My.Resources.Resources.toggle_off_20
        Me.CB_Shorten.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CB_Shorten.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CB_Shorten.Name = "CB_Shorten"
        Me.CB_Shorten.Size = New System.Drawing.Size(24, 25)
        Me.CB_Shorten.Text = "Short Output Link"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(2, 110)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(888, 1)
        Me.Panel1.TabIndex = 107
        '
        'P_Footer
        '
        Me.P_Footer.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.P_Footer.Controls.Add(Me.StatusLabel)
        Me.P_Footer.Controls.Add(Me.ProgressIndicator1)
        Me.P_Footer.Controls.Add(Me.P_f)
        Me.P_Footer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_Footer.Location = New System.Drawing.Point(2, 458)
        Me.P_Footer.Name = "P_Footer"
        Me.P_Footer.Size = New System.Drawing.Size(888, 35)
        Me.P_Footer.TabIndex = 108
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.ForeColor = System.Drawing.Color.White
        Me.StatusLabel.Location = New System.Drawing.Point(3, 20)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(37, 13)
        Me.StatusLabel.TabIndex = 15
        Me.StatusLabel.Text = "Idle..."
        '
        'ProgressIndicator1
        '
        Me.ProgressIndicator1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.ProgressIndicator1.CircleColor = System.Drawing.Color.White
        Me.ProgressIndicator1.Dock = System.Windows.Forms.DockStyle.Right
        Me.ProgressIndicator1.Location = New System.Drawing.Point(854, 1)
        Me.ProgressIndicator1.Name = "ProgressIndicator1"
        Me.ProgressIndicator1.NumberOfCircles = 6
        Me.ProgressIndicator1.Percentage = 0.0!
        Me.ProgressIndicator1.Size = New System.Drawing.Size(34, 34)
        Me.ProgressIndicator1.TabIndex = 14
        Me.ProgressIndicator1.Text = "ProgressIndicator1"
        '
        'P_f
        '
        Me.P_f.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_f.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_f.Location = New System.Drawing.Point(0, 0)
        Me.P_f.Name = "P_f"
        Me.P_f.Size = New System.Drawing.Size(888, 1)
        Me.P_f.TabIndex = 13
        '
        'L_SpeedMeter
        '
        Me.L_SpeedMeter.AutoSize = True
        Me.L_SpeedMeter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.L_SpeedMeter.Location = New System.Drawing.Point(651, 3)
        Me.L_SpeedMeter.Name = "L_SpeedMeter"
        Me.L_SpeedMeter.Size = New System.Drawing.Size(35, 13)
        Me.L_SpeedMeter.TabIndex = 16
        Me.L_SpeedMeter.Text = "Meter"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowDrop = True
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(246, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_CB, Me.Col_servers, Me.Col_imglocation, Me.Col_size, Me.Col_status, Me.Col_progress, Me.Col_percentage, Me.Col_output, Me.Col_ApplyManipulation, Me.Col_start, Me.Col_cancel})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(199, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.GridColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.DataGridView1.Location = New System.Drawing.Point(2, 111)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(888, 327)
        Me.DataGridView1.TabIndex = 109
        '
        'Col_CB
        '
        Me.Col_CB.HeaderText = "CB"
        Me.Col_CB.Name = "Col_CB"
        Me.Col_CB.Width = 20
        '
        'Col_servers
        '
        Me.Col_servers.HeaderText = "Servers"
        Me.Col_servers.Name = "Col_servers"
        Me.Col_servers.Width = 90
        '
        'Col_imglocation
        '
        Me.Col_imglocation.HeaderText = "Image Location"
        Me.Col_imglocation.Name = "Col_imglocation"
        Me.Col_imglocation.ReadOnly = True
        Me.Col_imglocation.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_imglocation.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_imglocation.Width = 130
        '
        'Col_size
        '
        Me.Col_size.HeaderText = "Size"
        Me.Col_size.Name = "Col_size"
        Me.Col_size.ReadOnly = True
        Me.Col_size.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_size.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Col_size.Width = 80
        '
        'Col_status
        '
        Me.Col_status.HeaderText = "Status"
        Me.Col_status.Name = "Col_status"
        Me.Col_status.ReadOnly = True
        Me.Col_status.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_status.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Col_progress
        '
        Me.Col_progress.HeaderText = "Progress"
        Me.Col_progress.Name = "Col_progress"
        Me.Col_progress.ReadOnly = True
        Me.Col_progress.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Col_percentage
        '
        Me.Col_percentage.HeaderText = "Percentage"
        Me.Col_percentage.Name = "Col_percentage"
        Me.Col_percentage.ReadOnly = True
        Me.Col_percentage.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Col_output
        '
        Me.Col_output.HeaderText = "Output"
        Me.Col_output.Name = "Col_output"
        Me.Col_output.Width = 150
        '
        'Col_ApplyManipulation
        '
        Me.Col_ApplyManipulation.HeaderText = "ApplyManipulation"
        Me.Col_ApplyManipulation.Name = "Col_ApplyManipulation"
        Me.Col_ApplyManipulation.ToolTipText = "ApplyManipulation"
        Me.Col_ApplyManipulation.Width = 20
        '
        'Col_start
        '
        Me.Col_start.HeaderText = "Start"
        Me.Col_start.Image = My.Resources.Resources.start20
        Me.Col_start.Name = "Col_start"
        Me.Col_start.Width = 40
        '
        'Col_cancel
        '
        Me.Col_cancel.HeaderText = "Cancel"
        Me.Col_cancel.Image = My.Resources.Resources.shutdown20
        Me.Col_cancel.Name = "Col_cancel"
        Me.Col_cancel.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Col_cancel.Width = 40
        '
        'DataGridViewProgressColumn1
        '
        Me.DataGridViewProgressColumn1.HeaderText = "Percentage"
        Me.DataGridViewProgressColumn1.Name = "DataGridViewProgressColumn1"
        Me.DataGridViewProgressColumn1.ReadOnly = True
        Me.DataGridViewProgressColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.HeaderText = "Start"
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.start20
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.Width = 40
        '
        'DataGridViewImageColumn2
        '
        Me.DataGridViewImageColumn2.HeaderText = "Cancel"
        Me.DataGridViewImageColumn2.Image = My.Resources.Resources.shutdown20
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        Me.DataGridViewImageColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewImageColumn2.Width = 40
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.Panel2.Controls.Add(Me.L_SpeedMeter)
        Me.Panel2.Controls.Add(Me.GB_ShareOutput)
        Me.Panel2.Controls.Add(Me.P_seprit5)
        Me.Panel2.Controls.Add(Me.B_CopyOutputUrl)
        Me.Panel2.Controls.Add(Me.P_seprit3)
        Me.Panel2.Controls.Add(Me.B_SendToCloud)
        Me.Panel2.Controls.Add(Me.P_seprit4)
        Me.Panel2.Controls.Add(Me.GB_SaveAllCheckedInputImgs)
        Me.Panel2.Controls.Add(Me.P_seprit6)
        Me.Panel2.Controls.Add(Me.GB_SaveInputImg)
        Me.Panel2.Controls.Add(Me.P_seprit2)
        Me.Panel2.Controls.Add(Me.GB_OpenInputFolder)
        Me.Panel2.Controls.Add(Me.P_seprit)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(2, 438)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(888, 20)
        Me.Panel2.TabIndex = 110
        '
        'P_seprit5
        '
        Me.P_seprit5.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.P_seprit5.Dock = System.Windows.Forms.DockStyle.Left
        Me.P_seprit5.Location = New System.Drawing.Point(238, 0)
        Me.P_seprit5.Name = "P_seprit5"
        Me.P_seprit5.Size = New System.Drawing.Size(1, 20)
        Me.P_seprit5.TabIndex = 10
        '
        'P_seprit3
        '
        Me.P_seprit3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.P_seprit3.Dock = System.Windows.Forms.DockStyle.Left
        Me.P_seprit3.ForeColor = System.Drawing.Color.White
        Me.P_seprit3.Location = New System.Drawing.Point(163, 0)
        Me.P_seprit3.Name = "P_seprit3"
        Me.P_seprit3.Size = New System.Drawing.Size(45, 20)
        Me.P_seprit3.TabIndex = 8
        Me.P_seprit3.Text = "Output:"
        Me.P_seprit3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'P_seprit4
        '
        Me.P_seprit4.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.P_seprit4.Dock = System.Windows.Forms.DockStyle.Left
        Me.P_seprit4.Location = New System.Drawing.Point(132, 0)
        Me.P_seprit4.Name = "P_seprit4"
        Me.P_seprit4.Size = New System.Drawing.Size(1, 20)
        Me.P_seprit4.TabIndex = 7
        '
        'P_seprit6
        '
        Me.P_seprit6.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.P_seprit6.Dock = System.Windows.Forms.DockStyle.Left
        Me.P_seprit6.Location = New System.Drawing.Point(101, 0)
        Me.P_seprit6.Name = "P_seprit6"
        Me.P_seprit6.Size = New System.Drawing.Size(1, 20)
        Me.P_seprit6.TabIndex = 12
        '
        'P_seprit2
        '
        Me.P_seprit2.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.P_seprit2.Dock = System.Windows.Forms.DockStyle.Left
        Me.P_seprit2.Location = New System.Drawing.Point(70, 0)
        Me.P_seprit2.Name = "P_seprit2"
        Me.P_seprit2.Size = New System.Drawing.Size(1, 20)
        Me.P_seprit2.TabIndex = 3
        '
        'P_seprit
        '
        Me.P_seprit.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.P_seprit.Dock = System.Windows.Forms.DockStyle.Left
        Me.P_seprit.ForeColor = System.Drawing.Color.White
        Me.P_seprit.Location = New System.Drawing.Point(0, 0)
        Me.P_seprit.Name = "P_seprit"
        Me.P_seprit.Size = New System.Drawing.Size(40, 20)
        Me.P_seprit.TabIndex = 1
        Me.P_seprit.Text = "Input:"
        Me.P_seprit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip_upload
        '
        Me.ToolStrip_upload.BackColor = System.Drawing.Color.White
        Me.ToolStrip_upload.Controls.Add(Me.TSB_MultiVideoThumbnail)
        Me.ToolStrip_upload.Controls.Add(Me.TSB_AddlocalZipPath)
        Me.ToolStrip_upload.Controls.Add(Me.TSB_AddImageFromWebPage)
        Me.ToolStrip_upload.Controls.Add(Me.TSB_AddImageFromCloud)
        Me.ToolStrip_upload.Controls.Add(Me.TSB_AddlocalFolderImagePath)
        Me.ToolStrip_upload.Controls.Add(Me.TSB_AddImageUrl)
        Me.ToolStrip_upload.Controls.Add(Me.TSB_AddlocalImagePath)
        Me.ToolStrip_upload.Controls.Add(Me.B_AddMenu)
        Me.ToolStrip_upload.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStrip_upload.Location = New System.Drawing.Point(2, 29)
        Me.ToolStrip_upload.Name = "ToolStrip_upload"
        Me.ToolStrip_upload.Size = New System.Drawing.Size(888, 25)
        Me.ToolStrip_upload.TabIndex = 111
        '
        'AddMenu1
        '
        Me.AddMenu1.EdgeRound = False
        Me.AddMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddLocalImagesToolStripMenuItem, Me.AddImageUrlToolStripMenuItem, Me.AddLocalImagesFolderToolStripMenuItem, Me.AddImagesFromYourCloudToolStripMenuItem, Me.AddImageFromWebPageToolStripMenuItem, Me.AddImagesFromZipToolStripMenuItem, Me.AddImagesFromPdfToolStripMenuItem, Me.Webpage2ImageToolStripMenuItem, Me.ToolStripSeparator1, Me.HistoryToolStripMenuItem})
        Me.AddMenu1.Name = "MBContextMenuStrip"
        Me.AddMenu1.ShowImageMargin = False
        Me.AddMenu1.ShowItemToolTips = False
        Me.AddMenu1.Size = New System.Drawing.Size(202, 208)
        Me.AddMenu1.ThinklessColor = System.Drawing.Color.Empty
        Me.AddMenu1.TrackingColor = System.Drawing.Color.Empty
        '
        'AddLocalImagesToolStripMenuItem
        '
        Me.AddLocalImagesToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.AddLocalImagesToolStripMenuItem.Name = "AddLocalImagesToolStripMenuItem"
        Me.AddLocalImagesToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.AddLocalImagesToolStripMenuItem.Text = "Add local image/s"
        '
        'AddImageUrlToolStripMenuItem
        '
        Me.AddImageUrlToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.AddImageUrlToolStripMenuItem.Name = "AddImageUrlToolStripMenuItem"
        Me.AddImageUrlToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.AddImageUrlToolStripMenuItem.Text = "Add image url"
        '
        'AddLocalImagesFolderToolStripMenuItem
        '
        Me.AddLocalImagesFolderToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.AddLocalImagesFolderToolStripMenuItem.Name = "AddLocalImagesFolderToolStripMenuItem"
        Me.AddLocalImagesFolderToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.AddLocalImagesFolderToolStripMenuItem.Text = "Add images from folder"
        '
        'AddImagesFromYourCloudToolStripMenuItem
        '
        Me.AddImagesFromYourCloudToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.AddImagesFromYourCloudToolStripMenuItem.Name = "AddImagesFromYourCloudToolStripMenuItem"
        Me.AddImagesFromYourCloudToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.AddImagesFromYourCloudToolStripMenuItem.Text = "Add images from your cloud"
        '
        'AddImageFromWebPageToolStripMenuItem
        '
        Me.AddImageFromWebPageToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.AddImageFromWebPageToolStripMenuItem.Name = "AddImageFromWebPageToolStripMenuItem"
        Me.AddImageFromWebPageToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.AddImageFromWebPageToolStripMenuItem.Text = "Add images from webPage"
        '
        'AddImagesFromZipToolStripMenuItem
        '
        Me.AddImagesFromZipToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.AddImagesFromZipToolStripMenuItem.Name = "AddImagesFromZipToolStripMenuItem"
        Me.AddImagesFromZipToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.AddImagesFromZipToolStripMenuItem.Text = "Add images from zip"
        '
        'AddImagesFromPdfToolStripMenuItem
        '
        Me.AddImagesFromPdfToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.AddImagesFromPdfToolStripMenuItem.Name = "AddImagesFromPdfToolStripMenuItem"
        Me.AddImagesFromPdfToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.AddImagesFromPdfToolStripMenuItem.Text = "Add images from pdf"
        '
        'Webpage2ImageToolStripMenuItem
        '
        Me.Webpage2ImageToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.Webpage2ImageToolStripMenuItem.Name = "Webpage2ImageToolStripMenuItem"
        Me.Webpage2ImageToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.Webpage2ImageToolStripMenuItem.Text = "Webpage 2 image"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(198, 6)
        '
        'HistoryToolStripMenuItem
        '
        Me.HistoryToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.HistoryToolStripMenuItem.Name = "HistoryToolStripMenuItem"
        Me.HistoryToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.HistoryToolStripMenuItem.Text = "History"
        '
        '_ImageUploader
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(892, 495)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.ToolStrip_upload2)
        Me.Controls.Add(Me.ToolStrip_upload)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.P_Footer)
        Me.Controls.Add(Me.P_TITLE)
        Me.Controls.Add(Me.P_d)
        Me.Controls.Add(Me.P_u)
        Me.Controls.Add(Me.P_r)
        Me.Controls.Add(Me.P_l)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "_ImageUploader"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ImageUploader"
        Me.P_TITLE.ResumeLayout(False)
        Me.P_TITLE.PerformLayout()
        Me.ToolStrip_upload2.ResumeLayout(False)
        Me.ToolStrip_upload2.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.P_Footer.ResumeLayout(False)
        Me.P_Footer.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ToolStrip_upload.ResumeLayout(False)
        Me.AddMenu1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
