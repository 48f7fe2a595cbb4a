<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class _FileUploader
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.L_apptitle = New System.Windows.Forms.Label()
        Me.P_t = New System.Windows.Forms.Panel()
        Me.Button_close = New System.Windows.Forms.Button()
        Me.P_TITLE = New System.Windows.Forms.Panel()
        Me.B_Minimize = New System.Windows.Forms.Button()
        Me.P_d = New System.Windows.Forms.Panel()
        Me.P_u = New System.Windows.Forms.Panel()
        Me.P_r = New System.Windows.Forms.Panel()
        Me.P_l = New System.Windows.Forms.Panel()
        Me.P_Footer = New System.Windows.Forms.Panel()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.ProgressIndicator1 = New ProgressIndicator()
        Me.P_f = New System.Windows.Forms.Panel()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_StartAll = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_ClearList = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.CB_GetFileSize = New UploadBasketButton()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.CB_Shorten = New UploadBasketButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CB_CompressBeforeUpload = New UploadBasketButton()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Col_CB = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Col_servers = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Col_imglocation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_size = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_progress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_percentage = New DataGridViewProgressColumn()
        Me.Col_output = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Col_start = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Col_cancel = New System.Windows.Forms.DataGridViewImageColumn()
        Me.P_ToolStrip = New System.Windows.Forms.Panel()
        Me.TSB_ImagesToPDF = New GlassButton()
        Me.TSB_AddlocalZipPath = New GlassButton()
        Me.TSB_AddFileFromCloud = New GlassButton()
        Me.TSB_AddlocalFolderFilePath = New GlassButton()
        Me.TSB_AddlocalFilePath = New GlassButton()
        Me.B_AddMenu = New GlassButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.L_SpeedMeter = New System.Windows.Forms.Label()
        Me.GB_ShareOutput = New GlassButton()
        Me.P_seprit5 = New System.Windows.Forms.Panel()
        Me.B_CopyOutputUrl = New GlassButton()
        Me.P_seprit3 = New System.Windows.Forms.Label()
        Me.B_SendToCloud = New GlassButton()
        Me.P_seprit4 = New System.Windows.Forms.Panel()
        Me.GB_SaveAllCheckedInputFiles = New GlassButton()
        Me.P_seprit6 = New System.Windows.Forms.Panel()
        Me.GB_SaveInputFile = New GlassButton()
        Me.P_seprit2 = New System.Windows.Forms.Panel()
        Me.GB_OpenInputFolder = New GlassButton()
        Me.P_seprit = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.AddMenu1 = New ColoredContextMenuStrip()
        Me.AddLocalFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddFilesFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddFilesFromZipToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddImagesFromPdfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.HistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.P_TITLE.SuspendLayout()
        Me.P_Footer.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.P_ToolStrip.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.AddMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_apptitle
        '
        Me.L_apptitle.AutoSize = True
        Me.L_apptitle.Font = New System.Drawing.Font("Segoe UI", 12.75!)
        Me.L_apptitle.ForeColor = System.Drawing.Color.White
        Me.L_apptitle.Location = New System.Drawing.Point(10, 0)
        Me.L_apptitle.Name = "L_apptitle"
        Me.L_apptitle.Size = New System.Drawing.Size(110, 23)
        Me.L_apptitle.TabIndex = 2
        Me.L_apptitle.Text = "File Uploader"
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
        Me.Button_close.UseVisualStyleBackColor = False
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
        Me.P_TITLE.TabIndex = 84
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
        Me.B_Minimize.Location = New System.Drawing.Point(809, 0)
        Me.B_Minimize.Name = "B_Minimize"
        Me.B_Minimize.Size = New System.Drawing.Size(25, 26)
        Me.B_Minimize.TabIndex = 17
        Me.B_Minimize.UseVisualStyleBackColor = False
        '
        'P_d
        '
        Me.P_d.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_d.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_d.Location = New System.Drawing.Point(2, 493)
        Me.P_d.Name = "P_d"
        Me.P_d.Size = New System.Drawing.Size(888, 2)
        Me.P_d.TabIndex = 83
        '
        'P_u
        '
        Me.P_u.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_u.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_u.Location = New System.Drawing.Point(2, 0)
        Me.P_u.Name = "P_u"
        Me.P_u.Size = New System.Drawing.Size(888, 2)
        Me.P_u.TabIndex = 82
        '
        'P_r
        '
        Me.P_r.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.P_r.Location = New System.Drawing.Point(890, 0)
        Me.P_r.Name = "P_r"
        Me.P_r.Size = New System.Drawing.Size(2, 495)
        Me.P_r.TabIndex = 81
        '
        'P_l
        '
        Me.P_l.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_l.Dock = System.Windows.Forms.DockStyle.Left
        Me.P_l.Location = New System.Drawing.Point(0, 0)
        Me.P_l.Name = "P_l"
        Me.P_l.Size = New System.Drawing.Size(2, 495)
        Me.P_l.TabIndex = 80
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
        Me.P_Footer.TabIndex = 109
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
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.BackColor = System.Drawing.Color.White
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator13, Me.TSB_StartAll, Me.ToolStripSeparator8, Me.TSB_ClearList, Me.ToolStripSeparator10, Me.CB_GetFileSize, Me.ToolStripSeparator21, Me.ToolStripSeparator24, Me.CB_Shorten, Me.ToolStripSeparator1, Me.CB_CompressBeforeUpload})
        Me.ToolStrip2.Location = New System.Drawing.Point(2, 54)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip2.Size = New System.Drawing.Size(888, 28)
        Me.ToolStrip2.TabIndex = 110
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
        'CB_GetFileSize
        '
        Me.CB_GetFileSize.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.CB_GetFileSize.CheckOnClick = True
        Me.CB_GetFileSize.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CB_GetFileSize.Image = My.Resources.Resources.toggle_off_20
        Me.CB_GetFileSize.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CB_GetFileSize.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CB_GetFileSize.Name = "CB_GetFileSize"
        Me.CB_GetFileSize.Size = New System.Drawing.Size(24, 25)
        Me.CB_GetFileSize.Text = "Show File Size"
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 28)
        '
        'CB_CompressBeforeUpload
        '
        Me.CB_CompressBeforeUpload.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.CB_CompressBeforeUpload.CheckOnClick = True
        Me.CB_CompressBeforeUpload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CB_CompressBeforeUpload.Image = My.Resources.Resources.toggle_off_20
        Me.CB_CompressBeforeUpload.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CB_CompressBeforeUpload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CB_CompressBeforeUpload.Name = "CB_CompressBeforeUpload"
        Me.CB_CompressBeforeUpload.Size = New System.Drawing.Size(24, 25)
        Me.CB_CompressBeforeUpload.ToolTipText = "Upload As Zip File"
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
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(246, Byte), Integer))
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Col_CB, Me.Col_servers, Me.Col_imglocation, Me.Col_size, Me.Col_status, Me.Col_progress, Me.Col_percentage, Me.Col_output, Me.Col_start, Me.Col_cancel})
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(199, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.GridColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.DataGridView1.Location = New System.Drawing.Point(2, 83)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(888, 355)
        Me.DataGridView1.TabIndex = 111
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
        Me.Col_imglocation.HeaderText = "File Location"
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
        Me.Col_status.Width = 120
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
        'P_ToolStrip
        '
        Me.P_ToolStrip.BackColor = System.Drawing.Color.White
        Me.P_ToolStrip.Controls.Add(Me.TSB_ImagesToPDF)
        Me.P_ToolStrip.Controls.Add(Me.TSB_AddlocalZipPath)
        Me.P_ToolStrip.Controls.Add(Me.TSB_AddFileFromCloud)
        Me.P_ToolStrip.Controls.Add(Me.TSB_AddlocalFolderFilePath)
        Me.P_ToolStrip.Controls.Add(Me.TSB_AddlocalFilePath)
        Me.P_ToolStrip.Controls.Add(Me.B_AddMenu)
        Me.P_ToolStrip.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_ToolStrip.Location = New System.Drawing.Point(2, 29)
        Me.P_ToolStrip.Name = "P_ToolStrip"
        Me.P_ToolStrip.Size = New System.Drawing.Size(888, 25)
        Me.P_ToolStrip.TabIndex = 112
        '
        'TSB_ImagesToPDF
        '
        Me.TSB_ImagesToPDF.BackColor = System.Drawing.Color.White
        Me.TSB_ImagesToPDF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TSB_ImagesToPDF.Dock = System.Windows.Forms.DockStyle.Left
        Me.TSB_ImagesToPDF.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSB_ImagesToPDF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_ImagesToPDF.GlowColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TSB_ImagesToPDF.Image = My.Resources.Resources.mergefiles_20
        Me.TSB_ImagesToPDF.InnerBorderColor = System.Drawing.Color.White
        Me.TSB_ImagesToPDF.Location = New System.Drawing.Point(482, 0)
        Me.TSB_ImagesToPDF.Name = "TSB_ImagesToPDF"
        Me.TSB_ImagesToPDF.Size = New System.Drawing.Size(123, 25)
        Me.TSB_ImagesToPDF.TabIndex = 16
        Me.TSB_ImagesToPDF.Text = "Images To PDF"
        Me.TSB_ImagesToPDF.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.TSB_ImagesToPDF.Visible = False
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
        Me.TSB_AddlocalZipPath.Location = New System.Drawing.Point(376, 0)
        Me.TSB_AddlocalZipPath.Name = "TSB_AddlocalZipPath"
        Me.TSB_AddlocalZipPath.Size = New System.Drawing.Size(106, 25)
        Me.TSB_AddlocalZipPath.TabIndex = 15
        Me.TSB_AddlocalZipPath.Text = "Zip files"
        Me.TSB_AddlocalZipPath.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.TSB_AddlocalZipPath, "Upload ziped files")
        '
        'TSB_AddFileFromCloud
        '
        Me.TSB_AddFileFromCloud.BackColor = System.Drawing.Color.White
        Me.TSB_AddFileFromCloud.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TSB_AddFileFromCloud.Dock = System.Windows.Forms.DockStyle.Left
        Me.TSB_AddFileFromCloud.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSB_AddFileFromCloud.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_AddFileFromCloud.GlowColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TSB_AddFileFromCloud.Image = My.Resources.Resources.icons8_light_snow_20
        Me.TSB_AddFileFromCloud.InnerBorderColor = System.Drawing.Color.White
        Me.TSB_AddFileFromCloud.Location = New System.Drawing.Point(276, 0)
        Me.TSB_AddFileFromCloud.Name = "TSB_AddFileFromCloud"
        Me.TSB_AddFileFromCloud.Size = New System.Drawing.Size(100, 25)
        Me.TSB_AddFileFromCloud.TabIndex = 13
        Me.TSB_AddFileFromCloud.Text = "Cloud file"
        Me.TSB_AddFileFromCloud.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.TSB_AddFileFromCloud, "Upload Cloud file")
        '
        'TSB_AddlocalFolderFilePath
        '
        Me.TSB_AddlocalFolderFilePath.BackColor = System.Drawing.Color.White
        Me.TSB_AddlocalFolderFilePath.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TSB_AddlocalFolderFilePath.Dock = System.Windows.Forms.DockStyle.Left
        Me.TSB_AddlocalFolderFilePath.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSB_AddlocalFolderFilePath.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_AddlocalFolderFilePath.GlowColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TSB_AddlocalFolderFilePath.Image = My.Resources.Resources.add_folder_20
        Me.TSB_AddlocalFolderFilePath.InnerBorderColor = System.Drawing.Color.White
        Me.TSB_AddlocalFolderFilePath.Location = New System.Drawing.Point(170, 0)
        Me.TSB_AddlocalFolderFilePath.Name = "TSB_AddlocalFolderFilePath"
        Me.TSB_AddlocalFolderFilePath.Size = New System.Drawing.Size(106, 25)
        Me.TSB_AddlocalFolderFilePath.TabIndex = 12
        Me.TSB_AddlocalFolderFilePath.Text = "Folder files"
        Me.TSB_AddlocalFolderFilePath.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.TSB_AddlocalFolderFilePath, "Upload folder files")
        '
        'TSB_AddlocalFilePath
        '
        Me.TSB_AddlocalFilePath.BackColor = System.Drawing.Color.White
        Me.TSB_AddlocalFilePath.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TSB_AddlocalFilePath.Dock = System.Windows.Forms.DockStyle.Left
        Me.TSB_AddlocalFilePath.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSB_AddlocalFilePath.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_AddlocalFilePath.GlowColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TSB_AddlocalFilePath.Image = My.Resources.Resources.addpdf_20
        Me.TSB_AddlocalFilePath.InnerBorderColor = System.Drawing.Color.White
        Me.TSB_AddlocalFilePath.Location = New System.Drawing.Point(80, 0)
        Me.TSB_AddlocalFilePath.Name = "TSB_AddlocalFilePath"
        Me.TSB_AddlocalFilePath.Size = New System.Drawing.Size(90, 25)
        Me.TSB_AddlocalFilePath.TabIndex = 10
        Me.TSB_AddlocalFilePath.Text = "Local file"
        Me.TSB_AddlocalFilePath.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.TSB_AddlocalFilePath, "Upload local files")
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
        Me.B_AddMenu.Size = New System.Drawing.Size(80, 25)
        Me.B_AddMenu.TabIndex = 9
        Me.B_AddMenu.Text = "Add"
        Me.B_AddMenu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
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
        Me.Panel2.Controls.Add(Me.GB_SaveAllCheckedInputFiles)
        Me.Panel2.Controls.Add(Me.P_seprit6)
        Me.Panel2.Controls.Add(Me.GB_SaveInputFile)
        Me.Panel2.Controls.Add(Me.P_seprit2)
        Me.Panel2.Controls.Add(Me.GB_OpenInputFolder)
        Me.Panel2.Controls.Add(Me.P_seprit)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(2, 438)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(888, 20)
        Me.Panel2.TabIndex = 113
        '
        'L_SpeedMeter
        '
        Me.L_SpeedMeter.AutoSize = True
        Me.L_SpeedMeter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.L_SpeedMeter.Location = New System.Drawing.Point(616, 4)
        Me.L_SpeedMeter.Name = "L_SpeedMeter"
        Me.L_SpeedMeter.Size = New System.Drawing.Size(35, 13)
        Me.L_SpeedMeter.TabIndex = 17
        Me.L_SpeedMeter.Text = "Meter"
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
        'GB_SaveAllCheckedInputFiles
        '
        Me.GB_SaveAllCheckedInputFiles.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GB_SaveAllCheckedInputFiles.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GB_SaveAllCheckedInputFiles.Dock = System.Windows.Forms.DockStyle.Left
        Me.GB_SaveAllCheckedInputFiles.Enabled = False
        Me.GB_SaveAllCheckedInputFiles.GlowColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GB_SaveAllCheckedInputFiles.Image = My.Resources.Resources.checkall_16
        Me.GB_SaveAllCheckedInputFiles.InnerBorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GB_SaveAllCheckedInputFiles.Location = New System.Drawing.Point(102, 0)
        Me.GB_SaveAllCheckedInputFiles.Name = "GB_SaveAllCheckedInputFiles"
        Me.GB_SaveAllCheckedInputFiles.OuterBorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GB_SaveAllCheckedInputFiles.ShineColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GB_SaveAllCheckedInputFiles.Size = New System.Drawing.Size(30, 20)
        Me.GB_SaveAllCheckedInputFiles.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.GB_SaveAllCheckedInputFiles, "Save All Checked Input Files")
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
        'GB_SaveInputFile
        '
        Me.GB_SaveInputFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GB_SaveInputFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GB_SaveInputFile.Dock = System.Windows.Forms.DockStyle.Left
        Me.GB_SaveInputFile.Enabled = False
        Me.GB_SaveInputFile.GlowColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GB_SaveInputFile.Image = My.Resources.Resources.Ssave_16
        Me.GB_SaveInputFile.InnerBorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GB_SaveInputFile.Location = New System.Drawing.Point(71, 0)
        Me.GB_SaveInputFile.Name = "GB_SaveInputFile"
        Me.GB_SaveInputFile.OuterBorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GB_SaveInputFile.ShineColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.GB_SaveInputFile.Size = New System.Drawing.Size(30, 20)
        Me.GB_SaveInputFile.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.GB_SaveInputFile, "Save Input File")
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
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(2, 82)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(888, 1)
        Me.Panel1.TabIndex = 114
        '
        'AddMenu1
        '
        Me.AddMenu1.EdgeRound = False
        Me.AddMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddLocalFilesToolStripMenuItem, Me.AddFilesFolderToolStripMenuItem, Me.AddFilesFromZipToolStripMenuItem, Me.AddImagesFromPdfToolStripMenuItem, Me.ToolStripSeparator2, Me.HistoryToolStripMenuItem})
        Me.AddMenu1.Name = "MBContextMenuStrip"
        Me.AddMenu1.ShowImageMargin = False
        Me.AddMenu1.ShowItemToolTips = False
        Me.AddMenu1.Size = New System.Drawing.Size(163, 142)
        Me.AddMenu1.ThinklessColor = System.Drawing.Color.Empty
        Me.AddMenu1.TrackingColor = System.Drawing.Color.Empty
        '
        'AddLocalFilesToolStripMenuItem
        '
        Me.AddLocalFilesToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.AddLocalFilesToolStripMenuItem.Name = "AddLocalFilesToolStripMenuItem"
        Me.AddLocalFilesToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.AddLocalFilesToolStripMenuItem.Text = "Add local file/s"
        '
        'AddFilesFolderToolStripMenuItem
        '
        Me.AddFilesFolderToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.AddFilesFolderToolStripMenuItem.Name = "AddFilesFolderToolStripMenuItem"
        Me.AddFilesFolderToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.AddFilesFolderToolStripMenuItem.Text = "Add files from folder"
        '
        'AddFilesFromZipToolStripMenuItem
        '
        Me.AddFilesFromZipToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.AddFilesFromZipToolStripMenuItem.Name = "AddFilesFromZipToolStripMenuItem"
        Me.AddFilesFromZipToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.AddFilesFromZipToolStripMenuItem.Text = "Add files from zip"
        '
        'AddImagesFromPdfToolStripMenuItem
        '
        Me.AddImagesFromPdfToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.AddImagesFromPdfToolStripMenuItem.Name = "AddImagesFromPdfToolStripMenuItem"
        Me.AddImagesFromPdfToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.AddImagesFromPdfToolStripMenuItem.Text = "Add images from pdf"
        Me.AddImagesFromPdfToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(159, 6)
        '
        'HistoryToolStripMenuItem
        '
        Me.HistoryToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.HistoryToolStripMenuItem.Name = "HistoryToolStripMenuItem"
        Me.HistoryToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.HistoryToolStripMenuItem.Text = "History"
        '
        '_FileUploader
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(892, 495)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.P_ToolStrip)
        Me.Controls.Add(Me.P_Footer)
        Me.Controls.Add(Me.P_TITLE)
        Me.Controls.Add(Me.P_d)
        Me.Controls.Add(Me.P_u)
        Me.Controls.Add(Me.P_r)
        Me.Controls.Add(Me.P_l)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "_FileUploader"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FileUploader"
        Me.P_TITLE.ResumeLayout(False)
        Me.P_TITLE.PerformLayout()
        Me.P_Footer.ResumeLayout(False)
        Me.P_Footer.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.P_ToolStrip.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.AddMenu1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents L_apptitle As System.Windows.Forms.Label
    Friend WithEvents P_t As System.Windows.Forms.Panel
    Friend WithEvents Button_close As System.Windows.Forms.Button
    Friend WithEvents P_TITLE As System.Windows.Forms.Panel
    Friend WithEvents P_d As System.Windows.Forms.Panel
    Friend WithEvents P_u As System.Windows.Forms.Panel
    Friend WithEvents P_r As System.Windows.Forms.Panel
    Friend WithEvents P_l As System.Windows.Forms.Panel
    Friend WithEvents B_Minimize As System.Windows.Forms.Button
    Friend WithEvents P_Footer As System.Windows.Forms.Panel
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents ProgressIndicator1 As ProgressIndicator
    Friend WithEvents P_f As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_StartAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_ClearList As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CB_GetFileSize As UploadBasketButton
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CB_Shorten As UploadBasketButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Col_CB As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Col_servers As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Col_imglocation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_size As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_progress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_percentage As DataGridViewProgressColumn
    Friend WithEvents Col_output As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_start As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Col_cancel As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents P_ToolStrip As System.Windows.Forms.Panel
    Friend WithEvents TSB_ImagesToPDF As GlassButton
    Friend WithEvents TSB_AddlocalZipPath As GlassButton
    Friend WithEvents TSB_AddFileFromCloud As GlassButton
    Friend WithEvents TSB_AddlocalFolderFilePath As GlassButton
    Friend WithEvents TSB_AddlocalFilePath As GlassButton
    Friend WithEvents B_AddMenu As GlassButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GB_ShareOutput As GlassButton
    Friend WithEvents P_seprit5 As System.Windows.Forms.Panel
    Friend WithEvents B_CopyOutputUrl As GlassButton
    Friend WithEvents P_seprit3 As System.Windows.Forms.Label
    Friend WithEvents B_SendToCloud As GlassButton
    Friend WithEvents P_seprit4 As System.Windows.Forms.Panel
    Friend WithEvents GB_SaveAllCheckedInputFiles As GlassButton
    Friend WithEvents P_seprit6 As System.Windows.Forms.Panel
    Friend WithEvents GB_SaveInputFile As GlassButton
    Friend WithEvents P_seprit2 As System.Windows.Forms.Panel
    Friend WithEvents GB_OpenInputFolder As GlassButton
    Friend WithEvents P_seprit As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CB_CompressBeforeUpload As UploadBasketButton
    Friend WithEvents L_SpeedMeter As System.Windows.Forms.Label
    Friend WithEvents AddMenu1 As ColoredContextMenuStrip
    Friend WithEvents AddLocalFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddFilesFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddFilesFromZipToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddImagesFromPdfToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
