<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class _PhotoEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(_PhotoEditor))
        Me.L_apptitle = New System.Windows.Forms.Label()
        Me.P_t = New System.Windows.Forms.Panel()
        Me.P_TITLE = New System.Windows.Forms.Panel()
        Me.Button_close = New System.Windows.Forms.Button()
        Me.P_d = New System.Windows.Forms.Panel()
        Me.P_u = New System.Windows.Forms.Panel()
        Me.P_r = New System.Windows.Forms.Panel()
        Me.P_l = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.B_Crop = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.B_Format = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusZoom = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Separator_1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusSelection = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Separator_2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusCursor = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.P_Crop = New RenneLin.Panel.ExpandCollapsePanel()
        Me.B_Apply_Crop = New System.Windows.Forms.Button()
        Me.T_Crop_Bottom = New SocialMedia_Factory.RoundedTextbox()
        Me.T_Crop_Top = New SocialMedia_Factory.RoundedTextbox()
        Me.T_Crop_Right = New SocialMedia_Factory.RoundedTextbox()
        Me.T_Crop_Left = New SocialMedia_Factory.RoundedTextbox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CBox_Crop_CropMode = New SocialMedia_Factory.FlatComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.P_Format = New RenneLin.Panel.ExpandCollapsePanel()
        Me.CBox_Formats = New SocialMedia_Factory.FlatComboBox()
        Me.P_Resize = New RenneLin.Panel.ExpandCollapsePanel()
        Me.T_Resize_Height = New SocialMedia_Factory.TextboxButton()
        Me.T_Resize_Width = New SocialMedia_Factory.TextboxButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.PicBoxEX_Original = New SocialMedia_Factory.PicBoxEX()
        Me.ToolStrip_Original = New System.Windows.Forms.ToolStrip()
        Me.B_Original_ActualSize = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.B_Original_ZoomIn = New System.Windows.Forms.ToolStripButton()
        Me.B_Original_ZoomOut = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.CB_Original_ZoomLevels = New System.Windows.Forms.ToolStripComboBox()
        Me.PicBoxEX_Preview = New SocialMedia_Factory.PicBoxEX()
        Me.ToolStrip_Preview = New System.Windows.Forms.ToolStrip()
        Me.B_Preview_ActualSize = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.P_TITLE.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.P_Crop.SuspendLayout()
        Me.P_Format.SuspendLayout()
        Me.P_Resize.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.ToolStrip_Original.SuspendLayout()
        Me.ToolStrip_Preview.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_apptitle
        '
        Me.L_apptitle.AutoSize = True
        Me.L_apptitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_apptitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.L_apptitle.Location = New System.Drawing.Point(10, 4)
        Me.L_apptitle.Name = "L_apptitle"
        Me.L_apptitle.Size = New System.Drawing.Size(21, 19)
        Me.L_apptitle.TabIndex = 2
        Me.L_apptitle.Text = "--"
        '
        'P_t
        '
        Me.P_t.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_t.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_t.Location = New System.Drawing.Point(0, 26)
        Me.P_t.Name = "P_t"
        Me.P_t.Size = New System.Drawing.Size(996, 1)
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
        Me.P_TITLE.Size = New System.Drawing.Size(996, 27)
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
        Me.Button_close.Location = New System.Drawing.Point(947, 0)
        Me.Button_close.Name = "Button_close"
        Me.Button_close.Size = New System.Drawing.Size(49, 26)
        Me.Button_close.TabIndex = 10
        Me.Button_close.UseVisualStyleBackColor = False
        '
        'P_d
        '
        Me.P_d.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_d.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_d.Location = New System.Drawing.Point(2, 688)
        Me.P_d.Name = "P_d"
        Me.P_d.Size = New System.Drawing.Size(996, 2)
        Me.P_d.TabIndex = 101
        '
        'P_u
        '
        Me.P_u.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_u.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_u.Location = New System.Drawing.Point(2, 0)
        Me.P_u.Name = "P_u"
        Me.P_u.Size = New System.Drawing.Size(996, 2)
        Me.P_u.TabIndex = 100
        '
        'P_r
        '
        Me.P_r.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.P_r.Location = New System.Drawing.Point(998, 0)
        Me.P_r.Name = "P_r"
        Me.P_r.Size = New System.Drawing.Size(2, 690)
        Me.P_r.TabIndex = 99
        '
        'P_l
        '
        Me.P_l.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_l.Dock = System.Windows.Forms.DockStyle.Left
        Me.P_l.Location = New System.Drawing.Point(0, 0)
        Me.P_l.Name = "P_l"
        Me.P_l.Size = New System.Drawing.Size(2, 690)
        Me.P_l.TabIndex = 98
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.White
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripSeparator1, Me.ToolStripSeparator2, Me.ToolStripSeparator3, Me.B_Crop, Me.ToolStripSeparator4, Me.B_Format, Me.ToolStripSeparator7})
        Me.ToolStrip1.Location = New System.Drawing.Point(2, 29)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(996, 42)
        Me.ToolStrip1.TabIndex = 103
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 39)
        Me.ToolStripButton1.Text = "Open"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 39)
        Me.ToolStripButton2.Text = "Save"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 42)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 42)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 42)
        '
        'B_Crop
        '
        Me.B_Crop.CheckOnClick = True
        Me.B_Crop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.B_Crop.Image = My.Resources.Resources.crop_32
        Me.B_Crop.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_Crop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Crop.Name = "B_Crop"
        Me.B_Crop.Size = New System.Drawing.Size(37, 39)
        Me.B_Crop.Text = "Crop"
        Me.B_Crop.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 42)
        '
        'B_Format
        '
        Me.B_Format.CheckOnClick = True
        Me.B_Format.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.B_Format.Image = My.Resources.Resources.crop_32
        Me.B_Format.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_Format.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Format.Name = "B_Format"
        Me.B_Format.Size = New System.Drawing.Size(49, 39)
        Me.B_Format.Text = "Format"
        Me.B_Format.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 42)
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.BackColor = System.Drawing.Color.White
        Me.ToolStrip2.Location = New System.Drawing.Point(2, 71)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip2.Size = New System.Drawing.Size(996, 42)
        Me.ToolStrip2.TabIndex = 104
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusZoom, Me.Separator_1, Me.StatusSelection, Me.Separator_2, Me.StatusCursor})
        Me.StatusStrip1.Location = New System.Drawing.Point(2, 666)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(996, 22)
        Me.StatusStrip1.TabIndex = 105
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'StatusZoom
        '
        Me.StatusZoom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.StatusZoom.Image = My.Resources.Resources.zoom_16
        Me.StatusZoom.Name = "StatusZoom"
        Me.StatusZoom.Size = New System.Drawing.Size(64, 17)
        Me.StatusZoom.Text = "Zoom..."
        '
        'Separator_1
        '
        Me.Separator_1.AutoSize = False
        Me.Separator_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Separator_1.Margin = New System.Windows.Forms.Padding(3)
        Me.Separator_1.Name = "Separator_1"
        Me.Separator_1.Size = New System.Drawing.Size(2, 16)
        '
        'StatusSelection
        '
        Me.StatusSelection.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.StatusSelection.Image = My.Resources.Resources.selection_16
        Me.StatusSelection.Name = "StatusSelection"
        Me.StatusSelection.Size = New System.Drawing.Size(80, 17)
        Me.StatusSelection.Text = "Selection..."
        '
        'Separator_2
        '
        Me.Separator_2.AutoSize = False
        Me.Separator_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Separator_2.Margin = New System.Windows.Forms.Padding(3)
        Me.Separator_2.Name = "Separator_2"
        Me.Separator_2.Size = New System.Drawing.Size(2, 16)
        '
        'StatusCursor
        '
        Me.StatusCursor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.StatusCursor.Image = My.Resources.Resources.cursor_16
        Me.StatusCursor.Name = "StatusCursor"
        Me.StatusCursor.Size = New System.Drawing.Size(58, 17)
        Me.StatusCursor.Text = "Cursor"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.P_Crop)
        Me.Panel1.Controls.Add(Me.P_Format)
        Me.Panel1.Controls.Add(Me.P_Resize)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(806, 113)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(192, 553)
        Me.Panel1.TabIndex = 106
        '
        'P_Crop
        '
        Me.P_Crop.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_Crop.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_Crop.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_Crop.Controls.Add(Me.B_Apply_Crop)
        Me.P_Crop.Controls.Add(Me.T_Crop_Bottom)
        Me.P_Crop.Controls.Add(Me.T_Crop_Top)
        Me.P_Crop.Controls.Add(Me.T_Crop_Right)
        Me.P_Crop.Controls.Add(Me.T_Crop_Left)
        Me.P_Crop.Controls.Add(Me.Label4)
        Me.P_Crop.Controls.Add(Me.Label3)
        Me.P_Crop.Controls.Add(Me.Label2)
        Me.P_Crop.Controls.Add(Me.Label1)
        Me.P_Crop.Controls.Add(Me.CBox_Crop_CropMode)
        Me.P_Crop.Controls.Add(Me.Label13)
        Me.P_Crop.ExpandedSize = New System.Drawing.Size(188, 240)
        Me.P_Crop.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_Crop.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_Crop.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_Crop.HeaderHasBackColor = True
        Me.P_Crop.HeaderHotIcon = Nothing
        Me.P_Crop.HeaderIcon = Nothing
        Me.P_Crop.HeaderText = "Crop"
        Me.P_Crop.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_Crop.IconCollapse = CType(resources.GetObject("P_Crop.IconCollapse"), System.Drawing.Image)
        Me.P_Crop.IconExpand = CType(resources.GetObject("P_Crop.IconExpand"), System.Drawing.Image)
        Me.P_Crop.Location = New System.Drawing.Point(3, 3)
        Me.P_Crop.Name = "P_Crop"
        Me.P_Crop.RoundCornerRadius = 9
        Me.P_Crop.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.TopsBottoms
        Me.P_Crop.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.P_Crop.Size = New System.Drawing.Size(188, 240)
        Me.P_Crop.TabIndex = 10
        Me.P_Crop.Visible = False
        '
        'B_Apply_Crop
        '
        Me.B_Apply_Crop.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.B_Apply_Crop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Apply_Crop.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Apply_Crop.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(221, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.B_Apply_Crop.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.B_Apply_Crop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Apply_Crop.ForeColor = System.Drawing.Color.White
        Me.B_Apply_Crop.Location = New System.Drawing.Point(12, 207)
        Me.B_Apply_Crop.Name = "B_Apply_Crop"
        Me.B_Apply_Crop.Size = New System.Drawing.Size(91, 26)
        Me.B_Apply_Crop.TabIndex = 131
        Me.B_Apply_Crop.Text = "Apply"
        Me.B_Apply_Crop.UseVisualStyleBackColor = False
        '
        'T_Crop_Bottom
        '
        Me.T_Crop_Bottom.EnabledCalc = True
        Me.T_Crop_Bottom.FocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.T_Crop_Bottom.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Crop_Bottom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.T_Crop_Bottom.Location = New System.Drawing.Point(70, 131)
        Me.T_Crop_Bottom.MaxLength = 32767
        Me.T_Crop_Bottom.MultiLine = False
        Me.T_Crop_Bottom.Name = "T_Crop_Bottom"
        Me.T_Crop_Bottom.ReadOnly = False
        Me.T_Crop_Bottom.Size = New System.Drawing.Size(91, 25)
        Me.T_Crop_Bottom.TabIndex = 130
        Me.T_Crop_Bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.T_Crop_Bottom.unEnabledBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.T_Crop_Bottom.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.T_Crop_Bottom.unFocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.T_Crop_Bottom.UseSystemPasswordChar = False
        '
        'T_Crop_Top
        '
        Me.T_Crop_Top.EnabledCalc = True
        Me.T_Crop_Top.FocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.T_Crop_Top.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Crop_Top.ForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.T_Crop_Top.Location = New System.Drawing.Point(70, 100)
        Me.T_Crop_Top.MaxLength = 32767
        Me.T_Crop_Top.MultiLine = False
        Me.T_Crop_Top.Name = "T_Crop_Top"
        Me.T_Crop_Top.ReadOnly = False
        Me.T_Crop_Top.Size = New System.Drawing.Size(91, 25)
        Me.T_Crop_Top.TabIndex = 129
        Me.T_Crop_Top.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.T_Crop_Top.unEnabledBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.T_Crop_Top.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.T_Crop_Top.unFocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.T_Crop_Top.UseSystemPasswordChar = False
        '
        'T_Crop_Right
        '
        Me.T_Crop_Right.EnabledCalc = True
        Me.T_Crop_Right.FocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.T_Crop_Right.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Crop_Right.ForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.T_Crop_Right.Location = New System.Drawing.Point(70, 69)
        Me.T_Crop_Right.MaxLength = 32767
        Me.T_Crop_Right.MultiLine = False
        Me.T_Crop_Right.Name = "T_Crop_Right"
        Me.T_Crop_Right.ReadOnly = False
        Me.T_Crop_Right.Size = New System.Drawing.Size(91, 25)
        Me.T_Crop_Right.TabIndex = 128
        Me.T_Crop_Right.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.T_Crop_Right.unEnabledBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.T_Crop_Right.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.T_Crop_Right.unFocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.T_Crop_Right.UseSystemPasswordChar = False
        '
        'T_Crop_Left
        '
        Me.T_Crop_Left.EnabledCalc = True
        Me.T_Crop_Left.FocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.T_Crop_Left.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Crop_Left.ForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.T_Crop_Left.Location = New System.Drawing.Point(70, 38)
        Me.T_Crop_Left.MaxLength = 32767
        Me.T_Crop_Left.MultiLine = False
        Me.T_Crop_Left.Name = "T_Crop_Left"
        Me.T_Crop_Left.ReadOnly = False
        Me.T_Crop_Left.Size = New System.Drawing.Size(91, 25)
        Me.T_Crop_Left.TabIndex = 127
        Me.T_Crop_Left.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.T_Crop_Left.unEnabledBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.T_Crop_Left.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.T_Crop_Left.unFocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.T_Crop_Left.UseSystemPasswordChar = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(8, 131)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 126
        Me.Label4.Text = "Bottom:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(8, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 125
        Me.Label3.Text = "Top:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(8, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 124
        Me.Label2.Text = "Right:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(8, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 123
        Me.Label1.Text = "Left:"
        '
        'CBox_Crop_CropMode
        '
        Me.CBox_Crop_CropMode.BackColor = System.Drawing.Color.Transparent
        Me.CBox_Crop_CropMode.BaseColour = System.Drawing.Color.White
        Me.CBox_Crop_CropMode.BorderColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBox_Crop_CropMode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CBox_Crop_CropMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBox_Crop_CropMode.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.CBox_Crop_CropMode.FontColour = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.CBox_Crop_CropMode.FormattingEnabled = True
        Me.CBox_Crop_CropMode.LineColour = System.Drawing.Color.White
        Me.CBox_Crop_CropMode.Location = New System.Drawing.Point(70, 162)
        Me.CBox_Crop_CropMode.Name = "CBox_Crop_CropMode"
        Me.CBox_Crop_CropMode.Size = New System.Drawing.Size(107, 26)
        Me.CBox_Crop_CropMode.SqaureColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBox_Crop_CropMode.SqaureHoverColour = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.CBox_Crop_CropMode.StartIndex = 0
        Me.CBox_Crop_CropMode.TabIndex = 122
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(8, 168)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(63, 13)
        Me.Label13.TabIndex = 104
        Me.Label13.Text = "Crop Mode:"
        '
        'P_Format
        '
        Me.P_Format.BackColor = System.Drawing.Color.White
        Me.P_Format.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_Format.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_Format.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_Format.Controls.Add(Me.CBox_Formats)
        Me.P_Format.Expanded = False
        Me.P_Format.ExpandedSize = New System.Drawing.Size(188, 71)
        Me.P_Format.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_Format.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_Format.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_Format.HeaderHasBackColor = True
        Me.P_Format.HeaderHotIcon = Nothing
        Me.P_Format.HeaderIcon = Nothing
        Me.P_Format.HeaderText = "Format"
        Me.P_Format.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_Format.IconCollapse = CType(resources.GetObject("P_Format.IconCollapse"), System.Drawing.Image)
        Me.P_Format.IconExpand = CType(resources.GetObject("P_Format.IconExpand"), System.Drawing.Image)
        Me.P_Format.Location = New System.Drawing.Point(3, 249)
        Me.P_Format.Name = "P_Format"
        Me.P_Format.RoundCornerRadius = 9
        Me.P_Format.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.TopsBottoms
        Me.P_Format.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.P_Format.Size = New System.Drawing.Size(188, 25)
        Me.P_Format.TabIndex = 11
        Me.P_Format.Visible = False
        '
        'CBox_Formats
        '
        Me.CBox_Formats.BackColor = System.Drawing.Color.Transparent
        Me.CBox_Formats.BaseColour = System.Drawing.Color.White
        Me.CBox_Formats.BorderColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBox_Formats.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CBox_Formats.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBox_Formats.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.CBox_Formats.FontColour = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.CBox_Formats.FormattingEnabled = True
        Me.CBox_Formats.Items.AddRange(New Object() {"Bitmap", "Gif", "Jpeg", "Png", "Tiff"})
        Me.CBox_Formats.LineColour = System.Drawing.Color.White
        Me.CBox_Formats.Location = New System.Drawing.Point(12, 35)
        Me.CBox_Formats.Name = "CBox_Formats"
        Me.CBox_Formats.Size = New System.Drawing.Size(163, 26)
        Me.CBox_Formats.SqaureColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBox_Formats.SqaureHoverColour = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.CBox_Formats.StartIndex = 0
        Me.CBox_Formats.TabIndex = 1
        '
        'P_Resize
        '
        Me.P_Resize.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_Resize.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_Resize.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_Resize.Controls.Add(Me.T_Resize_Height)
        Me.P_Resize.Controls.Add(Me.T_Resize_Width)
        Me.P_Resize.Expanded = False
        Me.P_Resize.ExpandedSize = New System.Drawing.Size(188, 70)
        Me.P_Resize.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_Resize.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_Resize.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_Resize.HeaderHasBackColor = True
        Me.P_Resize.HeaderHotIcon = Nothing
        Me.P_Resize.HeaderIcon = Nothing
        Me.P_Resize.HeaderText = "Resize"
        Me.P_Resize.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_Resize.IconCollapse = CType(resources.GetObject("P_Resize.IconCollapse"), System.Drawing.Image)
        Me.P_Resize.IconExpand = CType(resources.GetObject("P_Resize.IconExpand"), System.Drawing.Image)
        Me.P_Resize.Location = New System.Drawing.Point(3, 280)
        Me.P_Resize.Name = "P_Resize"
        Me.P_Resize.RoundCornerRadius = 9
        Me.P_Resize.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.TopsBottoms
        Me.P_Resize.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.P_Resize.Size = New System.Drawing.Size(188, 25)
        Me.P_Resize.TabIndex = 12
        Me.P_Resize.Text = "ExpandCollapsePanel2"
        '
        'T_Resize_Height
        '
        Me.T_Resize_Height.AutoCompleteCustomSource = Nothing
        Me.T_Resize_Height.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Resize_Height.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Resize_Height.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_Resize_Height.ButtonBorderSize = 1
        Me.T_Resize_Height.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        Me.T_Resize_Height.ButtonMouseOverBackColor = System.Drawing.Color.Red
        Me.T_Resize_Height.ButtonVisible = False
        Me.T_Resize_Height.FilledButtonImage = CType(resources.GetObject("T_Resize_Height.FilledButtonImage"), System.Drawing.Image)
        Me.T_Resize_Height.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Resize_Height.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Resize_Height.HoverButtonImage = CType(resources.GetObject("T_Resize_Height.HoverButtonImage"), System.Drawing.Image)
        Me.T_Resize_Height.Location = New System.Drawing.Point(97, 34)
        Me.T_Resize_Height.MaxLength = 32767
        Me.T_Resize_Height.MultiLine = False
        Me.T_Resize_Height.Name = "T_Resize_Height"
        Me.T_Resize_Height.ReadOnly = False
        Me.T_Resize_Height.Size = New System.Drawing.Size(80, 25)
        Me.T_Resize_Height.TabIndex = 1
        Me.T_Resize_Height.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.T_Resize_Height.ToolTipButton = ""
        Me.T_Resize_Height.ToolTipTextbox = ""
        Me.T_Resize_Height.UnFilledButtonImage = CType(resources.GetObject("T_Resize_Height.UnFilledButtonImage"), System.Drawing.Image)
        Me.T_Resize_Height.UseSystemPasswordChar = False
        Me.T_Resize_Height.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Resize_Height.WaterMarkText = "Height"
        '
        'T_Resize_Width
        '
        Me.T_Resize_Width.AutoCompleteCustomSource = Nothing
        Me.T_Resize_Width.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Resize_Width.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Resize_Width.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_Resize_Width.ButtonBorderSize = 1
        Me.T_Resize_Width.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        Me.T_Resize_Width.ButtonMouseOverBackColor = System.Drawing.Color.Red
        Me.T_Resize_Width.ButtonVisible = False
        Me.T_Resize_Width.FilledButtonImage = CType(resources.GetObject("T_Resize_Width.FilledButtonImage"), System.Drawing.Image)
        Me.T_Resize_Width.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Resize_Width.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Resize_Width.HoverButtonImage = CType(resources.GetObject("T_Resize_Width.HoverButtonImage"), System.Drawing.Image)
        Me.T_Resize_Width.Location = New System.Drawing.Point(12, 34)
        Me.T_Resize_Width.MaxLength = 32767
        Me.T_Resize_Width.MultiLine = False
        Me.T_Resize_Width.Name = "T_Resize_Width"
        Me.T_Resize_Width.ReadOnly = False
        Me.T_Resize_Width.Size = New System.Drawing.Size(80, 25)
        Me.T_Resize_Width.TabIndex = 0
        Me.T_Resize_Width.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.T_Resize_Width.ToolTipButton = ""
        Me.T_Resize_Width.ToolTipTextbox = ""
        Me.T_Resize_Width.UnFilledButtonImage = CType(resources.GetObject("T_Resize_Width.UnFilledButtonImage"), System.Drawing.Image)
        Me.T_Resize_Width.UseSystemPasswordChar = False
        Me.T_Resize_Width.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Resize_Width.WaterMarkText = "Width"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(2, 113)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.PicBoxEX_Original)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ToolStrip_Original)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.PicBoxEX_Preview)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ToolStrip_Preview)
        Me.SplitContainer1.Size = New System.Drawing.Size(804, 552)
        Me.SplitContainer1.SplitterDistance = 486
        Me.SplitContainer1.TabIndex = 107
        '
        'PicBoxEX_Original
        '
        Me.PicBoxEX_Original.AllowZoom = False
        Me.PicBoxEX_Original.AlwaysShowHScroll = True
        Me.PicBoxEX_Original.AlwaysShowVScroll = True
        Me.PicBoxEX_Original.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PicBoxEX_Original.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicBoxEX_Original.GridCellSize = 10
        Me.PicBoxEX_Original.GridColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.PicBoxEX_Original.GridScale = Cyotek.Windows.Forms.ImageBoxGridScale.Medium
        Me.PicBoxEX_Original.ImageBorderColor = System.Drawing.Color.DarkOrange
        Me.PicBoxEX_Original.ImageBorderStyle = Cyotek.Windows.Forms.ImageBoxBorderStyle.FixedSingle
        Me.PicBoxEX_Original.Location = New System.Drawing.Point(0, 25)
        Me.PicBoxEX_Original.Name = "PicBoxEX_Original"
        Me.PicBoxEX_Original.PixelGridThreshold = 15
        Me.PicBoxEX_Original.ShowPixelGrid = True
        Me.PicBoxEX_Original.Size = New System.Drawing.Size(486, 527)
        Me.PicBoxEX_Original.TabIndex = 1
        '
        'ToolStrip_Original
        '
        Me.ToolStrip_Original.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.B_Original_ActualSize, Me.ToolStripSeparator5, Me.B_Original_ZoomIn, Me.B_Original_ZoomOut, Me.ToolStripSeparator6, Me.CB_Original_ZoomLevels})
        Me.ToolStrip_Original.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip_Original.Name = "ToolStrip_Original"
        Me.ToolStrip_Original.Size = New System.Drawing.Size(486, 25)
        Me.ToolStrip_Original.TabIndex = 0
        Me.ToolStrip_Original.Text = "ToolStrip3"
        '
        'B_Original_ActualSize
        '
        Me.B_Original_ActualSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.B_Original_ActualSize.Image = My.Resources.Resources.actualsize_16
        Me.B_Original_ActualSize.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_Original_ActualSize.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Original_ActualSize.Name = "B_Original_ActualSize"
        Me.B_Original_ActualSize.Size = New System.Drawing.Size(81, 22)
        Me.B_Original_ActualSize.Text = "ActualSize"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'B_Original_ZoomIn
        '
        Me.B_Original_ZoomIn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.B_Original_ZoomIn.Image = My.Resources.Resources.ZoomIn_16
        Me.B_Original_ZoomIn.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_Original_ZoomIn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Original_ZoomIn.Name = "B_Original_ZoomIn"
        Me.B_Original_ZoomIn.Size = New System.Drawing.Size(69, 22)
        Me.B_Original_ZoomIn.Text = "ZoomIn"
        '
        'B_Original_ZoomOut
        '
        Me.B_Original_ZoomOut.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.B_Original_ZoomOut.Image = My.Resources.Resources.ZoomOut_16
        Me.B_Original_ZoomOut.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_Original_ZoomOut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Original_ZoomOut.Name = "B_Original_ZoomOut"
        Me.B_Original_ZoomOut.Size = New System.Drawing.Size(79, 22)
        Me.B_Original_ZoomOut.Text = "ZoomOut"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'CB_Original_ZoomLevels
        '
        Me.CB_Original_ZoomLevels.Name = "CB_Original_ZoomLevels"
        Me.CB_Original_ZoomLevels.Size = New System.Drawing.Size(75, 25)
        '
        'PicBoxEX_Preview
        '
        Me.PicBoxEX_Preview.AllowClickZoom = True
        Me.PicBoxEX_Preview.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PicBoxEX_Preview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicBoxEX_Preview.Location = New System.Drawing.Point(0, 25)
        Me.PicBoxEX_Preview.Name = "PicBoxEX_Preview"
        Me.PicBoxEX_Preview.Size = New System.Drawing.Size(314, 527)
        Me.PicBoxEX_Preview.TabIndex = 1
        '
        'ToolStrip_Preview
        '
        Me.ToolStrip_Preview.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.B_Preview_ActualSize})
        Me.ToolStrip_Preview.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip_Preview.Name = "ToolStrip_Preview"
        Me.ToolStrip_Preview.Size = New System.Drawing.Size(314, 25)
        Me.ToolStrip_Preview.TabIndex = 0
        Me.ToolStrip_Preview.Text = "ToolStrip3"
        '
        'B_Preview_ActualSize
        '
        Me.B_Preview_ActualSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.B_Preview_ActualSize.Image = My.Resources.Resources.actualsize_16
        Me.B_Preview_ActualSize.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.B_Preview_ActualSize.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.B_Preview_ActualSize.Name = "B_Preview_ActualSize"
        Me.B_Preview_ActualSize.Size = New System.Drawing.Size(81, 22)
        Me.B_Preview_ActualSize.Text = "ActualSize"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(2, 665)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(804, 1)
        Me.Panel2.TabIndex = 108
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(2, 113)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(804, 1)
        Me.Panel3.TabIndex = 109
        '
        '_PhotoEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 690)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.P_TITLE)
        Me.Controls.Add(Me.P_d)
        Me.Controls.Add(Me.P_u)
        Me.Controls.Add(Me.P_r)
        Me.Controls.Add(Me.P_l)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "_PhotoEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "_PhotoEditor"
        Me.P_TITLE.ResumeLayout(False)
        Me.P_TITLE.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.P_Crop.ResumeLayout(False)
        Me.P_Crop.PerformLayout()
        Me.P_Format.ResumeLayout(False)
        Me.P_Resize.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ToolStrip_Original.ResumeLayout(False)
        Me.ToolStrip_Original.PerformLayout()
        Me.ToolStrip_Preview.ResumeLayout(False)
        Me.ToolStrip_Preview.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents L_apptitle As System.Windows.Forms.Label
    Friend WithEvents P_t As System.Windows.Forms.Panel
    Friend WithEvents P_TITLE As System.Windows.Forms.Panel
    Friend WithEvents Button_close As System.Windows.Forms.Button
    Friend WithEvents P_d As System.Windows.Forms.Panel
    Friend WithEvents P_u As System.Windows.Forms.Panel
    Friend WithEvents P_r As System.Windows.Forms.Panel
    Friend WithEvents P_l As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents B_Crop As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStrip_Original As System.Windows.Forms.ToolStrip
    Friend WithEvents B_Original_ActualSize As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip_Preview As System.Windows.Forms.ToolStrip
    Friend WithEvents PicBoxEX_Original As SocialMedia_Factory.PicBoxEX
    Friend WithEvents PicBoxEX_Preview As SocialMedia_Factory.PicBoxEX
    Friend WithEvents StatusZoom As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Separator_1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusSelection As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Separator_2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusCursor As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents B_Preview_ActualSize As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents B_Original_ZoomIn As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_Original_ZoomOut As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CB_Original_ZoomLevels As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents P_Crop As RenneLin.Panel.ExpandCollapsePanel
    Friend WithEvents CBox_Crop_CropMode As SocialMedia_Factory.FlatComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents T_Crop_Left As SocialMedia_Factory.RoundedTextbox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents T_Crop_Bottom As SocialMedia_Factory.RoundedTextbox
    Friend WithEvents T_Crop_Top As SocialMedia_Factory.RoundedTextbox
    Friend WithEvents T_Crop_Right As SocialMedia_Factory.RoundedTextbox
    Friend WithEvents P_Format As RenneLin.Panel.ExpandCollapsePanel
    Friend WithEvents CBox_Formats As SocialMedia_Factory.FlatComboBox
    Friend WithEvents B_Format As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents P_Resize As RenneLin.Panel.ExpandCollapsePanel
    Friend WithEvents T_Resize_Height As SocialMedia_Factory.TextboxButton
    Friend WithEvents T_Resize_Width As SocialMedia_Factory.TextboxButton
    Friend WithEvents B_Apply_Crop As System.Windows.Forms.Button
End Class
