<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class _HTMLUploader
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
        Dim HTMLFormatOptions1 As WYSIWYG.HtmlEditorControl.FormatHtmlOptions = New WYSIWYG.HtmlEditorControl.FormatHtmlOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(_HTMLUploader))
        Me.L_apptitle = New System.Windows.Forms.Label()
        Me.P_t = New System.Windows.Forms.Panel()
        Me.P_TITLE = New System.Windows.Forms.Panel()
        Me.B_Minimize = New System.Windows.Forms.Button()
        Me.Button_close = New System.Windows.Forms.Button()
        Me.P_d = New System.Windows.Forms.Panel()
        Me.P_u = New System.Windows.Forms.Panel()
        Me.P_r = New System.Windows.Forms.Panel()
        Me.P_l = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.NewHtmlPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenLocalHtmlPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenHtmlUrlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportHtmlFromCloudToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportToPastebinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToWebpageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToJpgToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.P_Footer = New System.Windows.Forms.Panel()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.ProgressIndicator1 = New ProgressIndicator()
        Me.P_f = New System.Windows.Forms.Panel()
        Me.P_toolbar = New System.Windows.Forms.Panel()
        Me.TSB_html2img = New GlassButton()
        Me.TSB_CreateWebpage = New GlassButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TSB_SaveInto = New GlassButton()
        Me.TSB_SaveAsText = New GlassButton()
        Me.TSB_SaveAsPage = New GlassButton()
        Me.TSB_SavePage = New GlassButton()
        Me.L_spliter = New System.Windows.Forms.Label()
        Me.TSB_ImportFromCloud = New GlassButton()
        Me.TSB_ImportFromUrl = New GlassButton()
        Me.TSB_OpenPage = New GlassButton()
        Me.TSB_NewPage = New GlassButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.P_pagetitle = New System.Windows.Forms.Panel()
        Me.TSL_PagePath = New System.Windows.Forms.Label()
        Me.TST_PageTitel = New RoundedTextbox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PrireLorHtmlEditor1 = New PrireLorHtmlEditor()
        Me.TheToolBar1 = New WYSIWYGToolBarOne()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Hyperlink = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Image = New System.Windows.Forms.ToolStripButton()
        Me.TSB_YouTubeVideo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SegmentProgressBar1 = New SegmentProgressBar()
        Me.P_TITLE.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.P_Footer.SuspendLayout()
        Me.P_toolbar.SuspendLayout()
        Me.P_pagetitle.SuspendLayout()
        Me.TheToolBar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_apptitle
        '
        Me.L_apptitle.AutoSize = True
        Me.L_apptitle.Font = New System.Drawing.Font("Segoe UI", 12.75!)
        Me.L_apptitle.ForeColor = System.Drawing.Color.White
        Me.L_apptitle.Location = New System.Drawing.Point(10, 0)
        Me.L_apptitle.Name = "L_apptitle"
        Me.L_apptitle.Size = New System.Drawing.Size(116, 23)
        Me.L_apptitle.TabIndex = 2
        Me.L_apptitle.Text = "HTML Creator"
        '
        'P_t
        '
        Me.P_t.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_t.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_t.Location = New System.Drawing.Point(0, 26)
        Me.P_t.Name = "P_t"
        Me.P_t.Size = New System.Drawing.Size(1018, 1)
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
        Me.P_TITLE.Size = New System.Drawing.Size(1018, 27)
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
        Me.B_Minimize.Location = New System.Drawing.Point(940, 0)
        Me.B_Minimize.Name = "B_Minimize"
        Me.B_Minimize.Size = New System.Drawing.Size(25, 26)
        Me.B_Minimize.TabIndex = 15
        Me.B_Minimize.TabStop = False
        Me.B_Minimize.UseVisualStyleBackColor = False
        '
        'Button_close
        '
        Me.Button_close.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_close.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.Button_close.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_close.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_close.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.Button_close.FlatAppearance.BorderSize = 0
        Me.Button_close.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(15, Byte), Integer))
        Me.Button_close.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Button_close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_close.Image = My.Resources.Resources.CloseW20
        Me.Button_close.Location = New System.Drawing.Point(969, 0)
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
        Me.P_d.Location = New System.Drawing.Point(2, 718)
        Me.P_d.Name = "P_d"
        Me.P_d.Size = New System.Drawing.Size(1018, 2)
        Me.P_d.TabIndex = 101
        '
        'P_u
        '
        Me.P_u.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_u.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_u.Location = New System.Drawing.Point(2, 0)
        Me.P_u.Name = "P_u"
        Me.P_u.Size = New System.Drawing.Size(1018, 2)
        Me.P_u.TabIndex = 100
        '
        'P_r
        '
        Me.P_r.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.P_r.Location = New System.Drawing.Point(1020, 0)
        Me.P_r.Name = "P_r"
        Me.P_r.Size = New System.Drawing.Size(2, 720)
        Me.P_r.TabIndex = 99
        '
        'P_l
        '
        Me.P_l.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_l.Dock = System.Windows.Forms.DockStyle.Left
        Me.P_l.Location = New System.Drawing.Point(0, 0)
        Me.P_l.Name = "P_l"
        Me.P_l.Size = New System.Drawing.Size(2, 720)
        Me.P_l.TabIndex = 98
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(2, 29)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(1018, 20)
        Me.ToolStrip1.TabIndex = 103
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewHtmlPageToolStripMenuItem, Me.ToolStripSeparator7, Me.OpenLocalHtmlPageToolStripMenuItem, Me.OpenHtmlUrlToolStripMenuItem, Me.ImportHtmlFromCloudToolStripMenuItem, Me.ToolStripSeparator3, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.ToolStripSeparator4, Me.ExportToPastebinToolStripMenuItem, Me.ExportToWebpageToolStripMenuItem, Me.ExportToJpgToolStripMenuItem})
        Me.ToolStripDropDownButton1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.ShowDropDownArrow = False
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(32, 17)
        Me.ToolStripDropDownButton1.Text = "FILE"
        '
        'NewHtmlPageToolStripMenuItem
        '
        Me.NewHtmlPageToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.NewHtmlPageToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.NewHtmlPageToolStripMenuItem.Name = "NewHtmlPageToolStripMenuItem"
        Me.NewHtmlPageToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.NewHtmlPageToolStripMenuItem.Text = "New html page"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(197, 6)
        '
        'OpenLocalHtmlPageToolStripMenuItem
        '
        Me.OpenLocalHtmlPageToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.OpenLocalHtmlPageToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.OpenLocalHtmlPageToolStripMenuItem.Name = "OpenLocalHtmlPageToolStripMenuItem"
        Me.OpenLocalHtmlPageToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.OpenLocalHtmlPageToolStripMenuItem.Text = "Open local html page"
        '
        'OpenHtmlUrlToolStripMenuItem
        '
        Me.OpenHtmlUrlToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.OpenHtmlUrlToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.OpenHtmlUrlToolStripMenuItem.Name = "OpenHtmlUrlToolStripMenuItem"
        Me.OpenHtmlUrlToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.OpenHtmlUrlToolStripMenuItem.Text = "Open html url"
        '
        'ImportHtmlFromCloudToolStripMenuItem
        '
        Me.ImportHtmlFromCloudToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.ImportHtmlFromCloudToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ImportHtmlFromCloudToolStripMenuItem.Name = "ImportHtmlFromCloudToolStripMenuItem"
        Me.ImportHtmlFromCloudToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.ImportHtmlFromCloudToolStripMenuItem.Text = "Import html from cloud"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(197, 6)
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.SaveToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.SaveAsToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save as..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(197, 6)
        '
        'ExportToPastebinToolStripMenuItem
        '
        Me.ExportToPastebinToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.ExportToPastebinToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExportToPastebinToolStripMenuItem.Name = "ExportToPastebinToolStripMenuItem"
        Me.ExportToPastebinToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.ExportToPastebinToolStripMenuItem.Text = "Export to pastebin"
        '
        'ExportToWebpageToolStripMenuItem
        '
        Me.ExportToWebpageToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.ExportToWebpageToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExportToWebpageToolStripMenuItem.Name = "ExportToWebpageToolStripMenuItem"
        Me.ExportToWebpageToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.ExportToWebpageToolStripMenuItem.Text = "Export to webpage"
        '
        'ExportToJpgToolStripMenuItem
        '
        Me.ExportToJpgToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.ExportToJpgToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExportToJpgToolStripMenuItem.Name = "ExportToJpgToolStripMenuItem"
        Me.ExportToJpgToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.ExportToJpgToolStripMenuItem.Text = "Export to jpg"
        '
        'P_Footer
        '
        Me.P_Footer.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.P_Footer.Controls.Add(Me.StatusLabel)
        Me.P_Footer.Controls.Add(Me.ProgressIndicator1)
        Me.P_Footer.Controls.Add(Me.P_f)
        Me.P_Footer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_Footer.Location = New System.Drawing.Point(2, 683)
        Me.P_Footer.Name = "P_Footer"
        Me.P_Footer.Size = New System.Drawing.Size(1018, 35)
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
        Me.ProgressIndicator1.Location = New System.Drawing.Point(984, 1)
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
        Me.P_f.Size = New System.Drawing.Size(1018, 1)
        Me.P_f.TabIndex = 13
        '
        'P_toolbar
        '
        Me.P_toolbar.BackColor = System.Drawing.Color.White
        Me.P_toolbar.Controls.Add(Me.TSB_html2img)
        Me.P_toolbar.Controls.Add(Me.TSB_CreateWebpage)
        Me.P_toolbar.Controls.Add(Me.Label1)
        Me.P_toolbar.Controls.Add(Me.TSB_SaveInto)
        Me.P_toolbar.Controls.Add(Me.TSB_SaveAsText)
        Me.P_toolbar.Controls.Add(Me.TSB_SaveAsPage)
        Me.P_toolbar.Controls.Add(Me.TSB_SavePage)
        Me.P_toolbar.Controls.Add(Me.L_spliter)
        Me.P_toolbar.Controls.Add(Me.TSB_ImportFromCloud)
        Me.P_toolbar.Controls.Add(Me.TSB_ImportFromUrl)
        Me.P_toolbar.Controls.Add(Me.TSB_OpenPage)
        Me.P_toolbar.Controls.Add(Me.TSB_NewPage)
        Me.P_toolbar.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_toolbar.Location = New System.Drawing.Point(2, 49)
        Me.P_toolbar.Name = "P_toolbar"
        Me.P_toolbar.Size = New System.Drawing.Size(1018, 25)
        Me.P_toolbar.TabIndex = 114
        '
        'TSB_html2img
        '
        Me.TSB_html2img.BackColor = System.Drawing.Color.White
        Me.TSB_html2img.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TSB_html2img.Dock = System.Windows.Forms.DockStyle.Left
        Me.TSB_html2img.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSB_html2img.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_html2img.GlowColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TSB_html2img.Image = My.Resources.Resources.picture_16
        Me.TSB_html2img.InnerBorderColor = System.Drawing.Color.White
        Me.TSB_html2img.Location = New System.Drawing.Point(732, 0)
        Me.TSB_html2img.Name = "TSB_html2img"
        Me.TSB_html2img.Size = New System.Drawing.Size(100, 25)
        Me.TSB_html2img.TabIndex = 11
        Me.TSB_html2img.Text = "HTML2JPG"
        Me.TSB_html2img.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.TSB_html2img, "HTML to JPG")
        '
        'TSB_CreateWebpage
        '
        Me.TSB_CreateWebpage.BackColor = System.Drawing.Color.White
        Me.TSB_CreateWebpage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TSB_CreateWebpage.Dock = System.Windows.Forms.DockStyle.Left
        Me.TSB_CreateWebpage.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSB_CreateWebpage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_CreateWebpage.GlowColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TSB_CreateWebpage.Image = My.Resources.Resources.webdesign_16
        Me.TSB_CreateWebpage.InnerBorderColor = System.Drawing.Color.White
        Me.TSB_CreateWebpage.Location = New System.Drawing.Point(612, 0)
        Me.TSB_CreateWebpage.Name = "TSB_CreateWebpage"
        Me.TSB_CreateWebpage.Size = New System.Drawing.Size(120, 25)
        Me.TSB_CreateWebpage.TabIndex = 10
        Me.TSB_CreateWebpage.Text = "Create Webpage"
        Me.TSB_CreateWebpage.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.TSB_CreateWebpage, "Create Webpage")
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(611, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1, 25)
        Me.Label1.TabIndex = 9
        '
        'TSB_SaveInto
        '
        Me.TSB_SaveInto.BackColor = System.Drawing.Color.White
        Me.TSB_SaveInto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TSB_SaveInto.Dock = System.Windows.Forms.DockStyle.Left
        Me.TSB_SaveInto.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSB_SaveInto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_SaveInto.GlowColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TSB_SaveInto.Image = My.Resources.Resources.uploadtothecloud_16
        Me.TSB_SaveInto.InnerBorderColor = System.Drawing.Color.White
        Me.TSB_SaveInto.Location = New System.Drawing.Point(531, 0)
        Me.TSB_SaveInto.Name = "TSB_SaveInto"
        Me.TSB_SaveInto.Size = New System.Drawing.Size(80, 25)
        Me.TSB_SaveInto.TabIndex = 8
        Me.TSB_SaveInto.Text = "SaveInto"
        Me.TSB_SaveInto.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.TSB_SaveInto, "SaveInto")
        '
        'TSB_SaveAsText
        '
        Me.TSB_SaveAsText.BackColor = System.Drawing.Color.White
        Me.TSB_SaveAsText.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TSB_SaveAsText.Dock = System.Windows.Forms.DockStyle.Left
        Me.TSB_SaveAsText.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSB_SaveAsText.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_SaveAsText.GlowColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TSB_SaveAsText.Image = My.Resources.Resources.uploadlinkdocument_16
        Me.TSB_SaveAsText.InnerBorderColor = System.Drawing.Color.White
        Me.TSB_SaveAsText.Location = New System.Drawing.Point(441, 0)
        Me.TSB_SaveAsText.Name = "TSB_SaveAsText"
        Me.TSB_SaveAsText.Size = New System.Drawing.Size(90, 25)
        Me.TSB_SaveAsText.TabIndex = 7
        Me.TSB_SaveAsText.Text = "SaveAsText"
        Me.TSB_SaveAsText.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.TSB_SaveAsText, "Save As Text")
        '
        'TSB_SaveAsPage
        '
        Me.TSB_SaveAsPage.BackColor = System.Drawing.Color.White
        Me.TSB_SaveAsPage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TSB_SaveAsPage.Dock = System.Windows.Forms.DockStyle.Left
        Me.TSB_SaveAsPage.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSB_SaveAsPage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_SaveAsPage.GlowColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TSB_SaveAsPage.Image = My.Resources.Resources.saveas_16
        Me.TSB_SaveAsPage.InnerBorderColor = System.Drawing.Color.White
        Me.TSB_SaveAsPage.Location = New System.Drawing.Point(361, 0)
        Me.TSB_SaveAsPage.Name = "TSB_SaveAsPage"
        Me.TSB_SaveAsPage.Size = New System.Drawing.Size(80, 25)
        Me.TSB_SaveAsPage.TabIndex = 5
        Me.TSB_SaveAsPage.Text = "Save As"
        Me.TSB_SaveAsPage.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.TSB_SaveAsPage, "Save As")
        '
        'TSB_SavePage
        '
        Me.TSB_SavePage.BackColor = System.Drawing.Color.White
        Me.TSB_SavePage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TSB_SavePage.Dock = System.Windows.Forms.DockStyle.Left
        Me.TSB_SavePage.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSB_SavePage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_SavePage.GlowColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TSB_SavePage.Image = My.Resources.Resources.saveclose_16
        Me.TSB_SavePage.InnerBorderColor = System.Drawing.Color.White
        Me.TSB_SavePage.Location = New System.Drawing.Point(301, 0)
        Me.TSB_SavePage.Name = "TSB_SavePage"
        Me.TSB_SavePage.Size = New System.Drawing.Size(60, 25)
        Me.TSB_SavePage.TabIndex = 4
        Me.TSB_SavePage.Text = "Save"
        Me.TSB_SavePage.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.TSB_SavePage, "Save")
        '
        'L_spliter
        '
        Me.L_spliter.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.L_spliter.Dock = System.Windows.Forms.DockStyle.Left
        Me.L_spliter.Location = New System.Drawing.Point(300, 0)
        Me.L_spliter.Name = "L_spliter"
        Me.L_spliter.Size = New System.Drawing.Size(1, 25)
        Me.L_spliter.TabIndex = 6
        '
        'TSB_ImportFromCloud
        '
        Me.TSB_ImportFromCloud.BackColor = System.Drawing.Color.White
        Me.TSB_ImportFromCloud.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TSB_ImportFromCloud.Dock = System.Windows.Forms.DockStyle.Left
        Me.TSB_ImportFromCloud.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSB_ImportFromCloud.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_ImportFromCloud.GlowColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TSB_ImportFromCloud.Image = My.Resources.Resources.ImportFromCloud16
        Me.TSB_ImportFromCloud.InnerBorderColor = System.Drawing.Color.White
        Me.TSB_ImportFromCloud.Location = New System.Drawing.Point(200, 0)
        Me.TSB_ImportFromCloud.Name = "TSB_ImportFromCloud"
        Me.TSB_ImportFromCloud.Size = New System.Drawing.Size(100, 25)
        Me.TSB_ImportFromCloud.TabIndex = 3
        Me.TSB_ImportFromCloud.Text = "From Cloud"
        Me.TSB_ImportFromCloud.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.TSB_ImportFromCloud, "Import From Cloud")
        '
        'TSB_ImportFromUrl
        '
        Me.TSB_ImportFromUrl.BackColor = System.Drawing.Color.White
        Me.TSB_ImportFromUrl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TSB_ImportFromUrl.Dock = System.Windows.Forms.DockStyle.Left
        Me.TSB_ImportFromUrl.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSB_ImportFromUrl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_ImportFromUrl.GlowColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TSB_ImportFromUrl.Image = My.Resources.Resources.add_link_16
        Me.TSB_ImportFromUrl.InnerBorderColor = System.Drawing.Color.White
        Me.TSB_ImportFromUrl.Location = New System.Drawing.Point(120, 0)
        Me.TSB_ImportFromUrl.Name = "TSB_ImportFromUrl"
        Me.TSB_ImportFromUrl.Size = New System.Drawing.Size(80, 25)
        Me.TSB_ImportFromUrl.TabIndex = 2
        Me.TSB_ImportFromUrl.Text = "From Url"
        Me.TSB_ImportFromUrl.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.TSB_ImportFromUrl, "Import From Url")
        '
        'TSB_OpenPage
        '
        Me.TSB_OpenPage.BackColor = System.Drawing.Color.White
        Me.TSB_OpenPage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TSB_OpenPage.Dock = System.Windows.Forms.DockStyle.Left
        Me.TSB_OpenPage.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSB_OpenPage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_OpenPage.GlowColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TSB_OpenPage.Image = My.Resources.Resources.openedfolder_16
        Me.TSB_OpenPage.InnerBorderColor = System.Drawing.Color.White
        Me.TSB_OpenPage.Location = New System.Drawing.Point(60, 0)
        Me.TSB_OpenPage.Name = "TSB_OpenPage"
        Me.TSB_OpenPage.Size = New System.Drawing.Size(60, 25)
        Me.TSB_OpenPage.TabIndex = 1
        Me.TSB_OpenPage.Text = "Open"
        Me.TSB_OpenPage.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.TSB_OpenPage, "Open")
        '
        'TSB_NewPage
        '
        Me.TSB_NewPage.BackColor = System.Drawing.Color.White
        Me.TSB_NewPage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TSB_NewPage.Dock = System.Windows.Forms.DockStyle.Left
        Me.TSB_NewPage.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSB_NewPage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TSB_NewPage.GlowColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.TSB_NewPage.Image = My.Resources.Resources.icons8_file_16
        Me.TSB_NewPage.InnerBorderColor = System.Drawing.Color.White
        Me.TSB_NewPage.Location = New System.Drawing.Point(0, 0)
        Me.TSB_NewPage.Name = "TSB_NewPage"
        Me.TSB_NewPage.Size = New System.Drawing.Size(60, 25)
        Me.TSB_NewPage.TabIndex = 0
        Me.TSB_NewPage.Text = "New"
        Me.TSB_NewPage.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.TSB_NewPage, "New")
        '
        'P_pagetitle
        '
        Me.P_pagetitle.BackColor = System.Drawing.Color.White
        Me.P_pagetitle.Controls.Add(Me.TSL_PagePath)
        Me.P_pagetitle.Controls.Add(Me.TST_PageTitel)
        Me.P_pagetitle.Controls.Add(Me.Label2)
        Me.P_pagetitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_pagetitle.Location = New System.Drawing.Point(2, 74)
        Me.P_pagetitle.Name = "P_pagetitle"
        Me.P_pagetitle.Size = New System.Drawing.Size(1018, 25)
        Me.P_pagetitle.TabIndex = 115
        '
        'TSL_PagePath
        '
        Me.TSL_PagePath.Dock = System.Windows.Forms.DockStyle.Left
        Me.TSL_PagePath.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSL_PagePath.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.TSL_PagePath.Location = New System.Drawing.Point(552, 0)
        Me.TSL_PagePath.Name = "TSL_PagePath"
        Me.TSL_PagePath.Size = New System.Drawing.Size(460, 25)
        Me.TSL_PagePath.TabIndex = 2
        Me.TSL_PagePath.Text = "unsaved"
        Me.TSL_PagePath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TST_PageTitel
        '
        Me.TST_PageTitel.Dock = System.Windows.Forms.DockStyle.Left
        Me.TST_PageTitel.EnabledCalc = True
        Me.TST_PageTitel.FocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.TST_PageTitel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TST_PageTitel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.TST_PageTitel.Location = New System.Drawing.Point(61, 0)
        Me.TST_PageTitel.MaxLength = 32767
        Me.TST_PageTitel.MultiLine = False
        Me.TST_PageTitel.Name = "TST_PageTitel"
        Me.TST_PageTitel.ReadOnly = False
        Me.TST_PageTitel.Size = New System.Drawing.Size(491, 25)
        Me.TST_PageTitel.TabIndex = 1
        Me.TST_PageTitel.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TST_PageTitel.ToolTipTextbox = "TextBoxtoolTip"
        Me.TST_PageTitel.unEnabledBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.TST_PageTitel.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.TST_PageTitel.unFocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.TST_PageTitel.UseSystemPasswordChar = False
        Me.TST_PageTitel.WaterMarkColor = System.Drawing.Color.Gray
        Me.TST_PageTitel.WaterMarkText = "Set page title..."
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 25)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "  PageTitle:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PrireLorHtmlEditor1
        '
        Me.PrireLorHtmlEditor1.Dock = System.Windows.Forms.DockStyle.Fill
        HTMLFormatOptions1.BreakBeforeBR = True
        HTMLFormatOptions1.ClosingSingleTags = True
        HTMLFormatOptions1.IndentHtmlTags = True
        HTMLFormatOptions1.IndentScript = True
        HTMLFormatOptions1.IndentSpaces = 4
        HTMLFormatOptions1.IndentWithTabs = False
        HTMLFormatOptions1.LowercaseTags = True
        HTMLFormatOptions1.QuoteAttributeValues = True
        Me.PrireLorHtmlEditor1.FormatHtmlOptions = HTMLFormatOptions1
        Me.PrireLorHtmlEditor1.LanguageConfig = Nothing
        Me.PrireLorHtmlEditor1.Location = New System.Drawing.Point(2, 124)
        Me.PrireLorHtmlEditor1.Name = "PrireLorHtmlEditor1"
        Me.PrireLorHtmlEditor1.ShowStandardToolbar = False
        Me.PrireLorHtmlEditor1.Size = New System.Drawing.Size(1018, 549)
        Me.PrireLorHtmlEditor1.TabIndex = 111
        '
        'TheToolBar1
        '
        Me.TheToolBar1.AutoSize = False
        Me.TheToolBar1.BackColor = System.Drawing.Color.White
        Me.TheToolBar1.PrireLorHtmlEditor1 = Me.PrireLorHtmlEditor1
        Me.TheToolBar1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TheToolBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator6, Me.TSB_Hyperlink, Me.TSB_Image, Me.TSB_YouTubeVideo, Me.ToolStripSeparator5})
        Me.TheToolBar1.Location = New System.Drawing.Point(2, 99)
        Me.TheToolBar1.Name = "TheToolBar1"
        Me.TheToolBar1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TheToolBar1.Size = New System.Drawing.Size(1018, 25)
        Me.TheToolBar1.TabIndex = 113
        Me.TheToolBar1.Text = "TheToolBar1"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Hyperlink
        '
        Me.TSB_Hyperlink.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Hyperlink.Image = CType(resources.GetObject("TSB_Hyperlink.Image"), System.Drawing.Image)
        Me.TSB_Hyperlink.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Hyperlink.Name = "TSB_Hyperlink"
        Me.TSB_Hyperlink.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Hyperlink.Text = "Hyperlink"
        '
        'TSB_Image
        '
        Me.TSB_Image.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Image.Image = My.Resources.Resources.icons8_picture_16
        Me.TSB_Image.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Image.Name = "TSB_Image"
        Me.TSB_Image.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Image.Text = "Image"
        '
        'TSB_YouTubeVideo
        '
        Me.TSB_YouTubeVideo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_YouTubeVideo.Image = My.Resources.Resources.icons8_youtube_16
        Me.TSB_YouTubeVideo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_YouTubeVideo.Name = "TSB_YouTubeVideo"
        Me.TSB_YouTubeVideo.Size = New System.Drawing.Size(23, 22)
        Me.TSB_YouTubeVideo.Text = "Insert YouTube Video"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.ForeColor = System.Drawing.Color.Red
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'SegmentProgressBar1
        '
        Me.SegmentProgressBar1.BackColor = System.Drawing.Color.White
        Me.SegmentProgressBar1.BorderColor = System.Drawing.Color.Silver
        Me.SegmentProgressBar1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SegmentProgressBar1.DarkPercentColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.SegmentProgressBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SegmentProgressBar1.GlossOpacity = 90
        Me.SegmentProgressBar1.GradientStyle = RenneLin.ProgressBar.SegmentProgressBar.GradientOrientation.Horizontal
        Me.SegmentProgressBar1.LightPercentColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.SegmentProgressBar1.Location = New System.Drawing.Point(2, 673)
        Me.SegmentProgressBar1.MaximumValue = 100.0R
        Me.SegmentProgressBar1.MinimumValue = 0.0R
        Me.SegmentProgressBar1.Name = "SegmentProgressBar1"
        Me.SegmentProgressBar1.Orientation = RenneLin.ProgressBar.SegmentProgressBar.Direction.Horizontal
        Me.SegmentProgressBar1.PrimaryColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.SegmentProgressBar1.SecondaryColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.SegmentProgressBar1.SegmentGap = 1
        Me.SegmentProgressBar1.SegmentSize = 0
        Me.SegmentProgressBar1.ShowGloss = True
        Me.SegmentProgressBar1.ShowPercent = True
        Me.SegmentProgressBar1.Size = New System.Drawing.Size(1018, 10)
        Me.SegmentProgressBar1.TabIndex = 110
        Me.SegmentProgressBar1.Text = Nothing
        Me.SegmentProgressBar1.TextAlign = RenneLin.ProgressBar.SegmentProgressBar.Alignment.Right
        Me.SegmentProgressBar1.ToolTip = Nothing
        Me.SegmentProgressBar1.Value = 0.0R
        '
        '_HTMLUploader
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1022, 720)
        Me.Controls.Add(Me.PrireLorHtmlEditor1)
        Me.Controls.Add(Me.TheToolBar1)
        Me.Controls.Add(Me.P_pagetitle)
        Me.Controls.Add(Me.P_toolbar)
        Me.Controls.Add(Me.SegmentProgressBar1)
        Me.Controls.Add(Me.P_Footer)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.P_TITLE)
        Me.Controls.Add(Me.P_d)
        Me.Controls.Add(Me.P_u)
        Me.Controls.Add(Me.P_r)
        Me.Controls.Add(Me.P_l)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "_HTMLUploader"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "HTML Creator"
        Me.P_TITLE.ResumeLayout(False)
        Me.P_TITLE.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.P_Footer.ResumeLayout(False)
        Me.P_Footer.PerformLayout()
        Me.P_toolbar.ResumeLayout(False)
        Me.P_pagetitle.ResumeLayout(False)
        Me.TheToolBar1.ResumeLayout(False)
        Me.TheToolBar1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents L_apptitle As System.Windows.Forms.Label
    Friend WithEvents P_t As System.Windows.Forms.Panel
    Friend WithEvents P_TITLE As System.Windows.Forms.Panel
    Friend WithEvents Button_close As Button
    Friend WithEvents P_d As Panel
    Friend WithEvents P_u As Panel
    Friend WithEvents P_r As Panel
    Friend WithEvents P_l As Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripDropDownButton1 As ToolStripDropDownButton
    Friend WithEvents P_Footer As Panel
    Friend WithEvents StatusLabel As Label
    Friend WithEvents ProgressIndicator1 As ProgressIndicator
    Friend WithEvents P_f As Panel
    Friend WithEvents SegmentProgressBar1 As SegmentProgressBar
    Friend WithEvents PrireLorHtmlEditor1 As PrireLorHtmlEditor
    Friend WithEvents TheToolBar1 As WYSIWYGToolBarOne
    Friend WithEvents TSB_Hyperlink As ToolStripButton
    Friend WithEvents TSB_Image As ToolStripButton
    Friend WithEvents TSB_YouTubeVideo As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents B_Minimize As Button
    Friend WithEvents OpenLocalHtmlPageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OpenHtmlUrlToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImportHtmlFromCloudToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents SaveToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExportToPastebinToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExportToWebpageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ExportToJpgToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NewHtmlPageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents P_toolbar As Panel
    Friend WithEvents TSB_SaveInto As GlassButton
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents TSB_SaveAsText As GlassButton
    Friend WithEvents TSB_SaveAsPage As GlassButton
    Friend WithEvents TSB_SavePage As GlassButton
    Friend WithEvents L_spliter As Label
    Friend WithEvents TSB_ImportFromCloud As GlassButton
    Friend WithEvents TSB_ImportFromUrl As GlassButton
    Friend WithEvents TSB_OpenPage As GlassButton
    Friend WithEvents TSB_NewPage As GlassButton
    Friend WithEvents TSB_CreateWebpage As GlassButton
    Friend WithEvents Label1 As Label
    Friend WithEvents TSB_html2img As GlassButton
    Friend WithEvents P_pagetitle As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents TSL_PagePath As Label
    Friend WithEvents TST_PageTitel As RoundedTextbox
End Class
