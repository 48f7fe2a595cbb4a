Partial Class _ImageManipulation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(_ImageManipulation))
        Me.L_apptitle = New System.Windows.Forms.Label()
        Me.P_t = New System.Windows.Forms.Panel()
        Me.P_TITLE = New System.Windows.Forms.Panel()
        Me.Button_close = New System.Windows.Forms.Button()
        Me.P_d = New System.Windows.Forms.Panel()
        Me.P_u = New System.Windows.Forms.Panel()
        Me.P_r = New System.Windows.Forms.Panel()
        Me.P_l = New System.Windows.Forms.Panel()
        Me.FLP_Tasks = New System.Windows.Forms.FlowLayoutPanel()
        Me.K_Format = New SocialMedia_Factory.ascCheckBox()
        Me.K_Resize = New SocialMedia_Factory.ascCheckBox()
        Me.K_Watermark = New SocialMedia_Factory.ascCheckBox()
        Me.K_ReplaceColor = New SocialMedia_Factory.ascCheckBox()
        Me.K_Contrast = New SocialMedia_Factory.ascCheckBox()
        Me.K_Brightness = New SocialMedia_Factory.ascCheckBox()
        Me.K_BackgroundColor = New SocialMedia_Factory.ascCheckBox()
        Me.K_GaussianBlur = New SocialMedia_Factory.ascCheckBox()
        Me.K_Constrain = New SocialMedia_Factory.ascCheckBox()
        Me.K_Crop = New SocialMedia_Factory.ascCheckBox()
        Me.K_EntropyCrop = New SocialMedia_Factory.ascCheckBox()
        Me.K_Flip = New SocialMedia_Factory.ascCheckBox()
        Me.K_Filter = New SocialMedia_Factory.ascCheckBox()
        Me.K_Hue = New SocialMedia_Factory.ascCheckBox()
        Me.K_Gamma = New SocialMedia_Factory.ascCheckBox()
        Me.K_GaussianSharpen = New SocialMedia_Factory.ascCheckBox()
        Me.K_Halftone = New SocialMedia_Factory.ascCheckBox()
        Me.K_Rotate = New SocialMedia_Factory.ascCheckBox()
        Me.K_RotateBounded = New SocialMedia_Factory.ascCheckBox()
        Me.K_RoundedCorners = New SocialMedia_Factory.ascCheckBox()
        Me.K_Saturation = New SocialMedia_Factory.ascCheckBox()
        Me.K_Tint = New SocialMedia_Factory.ascCheckBox()
        Me.K_Vignette = New SocialMedia_Factory.ascCheckBox()
        Me.K_Quality = New SocialMedia_Factory.ascCheckBox()
        Me.K_Mask = New SocialMedia_Factory.ascCheckBox()
        Me.K_Overlay = New SocialMedia_Factory.ascCheckBox()
        Me.K_Resolution = New SocialMedia_Factory.ascCheckBox()
        Me.K_Pixelate = New SocialMedia_Factory.ascCheckBox()
        Me.K_Alpha = New SocialMedia_Factory.ascCheckBox()
        Me.K_BitDepth = New SocialMedia_Factory.ascCheckBox()
        Me.FLP_TasksSettings = New System.Windows.Forms.FlowLayoutPanel()
        Me.P_Format = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.CBox_Formats = New SocialMedia_Factory.FlatComboBox()
        Me.P_Resize = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.T_Resize_Height = New SocialMedia_Factory.TextboxButton()
        Me.T_Resize_Width = New SocialMedia_Factory.TextboxButton()
        Me.P_Watermark = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.T_Watermark_Texture = New SocialMedia_Factory.TextboxButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.T_Watermark_Opacity = New SocialMedia_Factory.FlatTrackBar()
        Me.CBox_Watermark_FontStyle = New SocialMedia_Factory.FlatComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CB_Watermark_Vertical = New SocialMedia_Factory.RoundFlatCheckbox()
        Me.CB_Watermark_RightToLeft = New SocialMedia_Factory.RoundFlatCheckbox()
        Me.CB_Watermark_DropShadow = New SocialMedia_Factory.RoundFlatCheckbox()
        Me.T_Watermark_Y = New SocialMedia_Factory.RoundedTextbox()
        Me.T_Watermark_X = New SocialMedia_Factory.RoundedTextbox()
        Me.T_Watermark_FontColor = New SocialMedia_Factory.TextboxButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.T_Watermark_FontSize = New SocialMedia_Factory.RoundedTextbox()
        Me.CBox_Watermark_FontFamily = New SocialMedia_Factory.FlatComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ExpandCollapsePanel4 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.T_ReplaceColor_Fuzziness = New SocialMedia_Factory.FlatTrackBar()
        Me.T_ReplaceColor_NewColorRGB = New SocialMedia_Factory.TextboxButton()
        Me.T_ReplaceColor_OldColorRGB = New SocialMedia_Factory.TextboxButton()
        Me.ExpandCollapsePanel5 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.T_Contrast_Percentage = New SocialMedia_Factory.FlatTrackBar()
        Me.ExpandCollapsePanel6 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.T_Brightness_Percentage = New SocialMedia_Factory.FlatTrackBar()
        Me.ExpandCollapsePanel7 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.T_BackgroundColor_ColorRGB = New SocialMedia_Factory.TextboxButton()
        Me.ExpandCollapsePanel8 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.T_GaussianBlur_Threshold = New SocialMedia_Factory.TextboxButton()
        Me.T_GaussianBlur_Size = New SocialMedia_Factory.TextboxButton()
        Me.T_GaussianBlur_Sigma = New SocialMedia_Factory.TextboxButton()
        Me.ExpandCollapsePanel9 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.T_Constrain_Height = New SocialMedia_Factory.TextboxButton()
        Me.T_Constrain_Width = New SocialMedia_Factory.TextboxButton()
        Me.ExpandCollapsePanel10 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.CBox_Crop_CropMode = New SocialMedia_Factory.FlatComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.T_Crop_Bottom = New SocialMedia_Factory.TextboxButton()
        Me.T_Crop_Right = New SocialMedia_Factory.TextboxButton()
        Me.T_Crop_Top = New SocialMedia_Factory.TextboxButton()
        Me.T_Crop_Left = New SocialMedia_Factory.TextboxButton()
        Me.ExpandCollapsePanel11 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.T_EntropyCrop_ThresholdByte = New SocialMedia_Factory.TextboxButton()
        Me.ExpandCollapsePanel12 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.CBox_Filter = New SocialMedia_Factory.FlatComboBox()
        Me.ExpandCollapsePanel13 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.CB_Flip_Both = New SocialMedia_Factory.RoundFlatCheckbox()
        Me.CB_Flip_Vertically = New SocialMedia_Factory.RoundFlatCheckbox()
        Me.ExpandCollapsePanel14 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.T_Gamma_Value = New SocialMedia_Factory.TextboxButton()
        Me.ExpandCollapsePanel15 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.T_GaussianSharpen_Threshold = New SocialMedia_Factory.TextboxButton()
        Me.T_GaussianSharpen_Size = New SocialMedia_Factory.TextboxButton()
        Me.T_GaussianSharpen_Sigma = New SocialMedia_Factory.TextboxButton()
        Me.ExpandCollapsePanel16 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.CB_Halftone_ComicMode = New SocialMedia_Factory.RoundFlatCheckbox()
        Me.ExpandCollapsePanel17 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.CB_Hue_Rotate = New SocialMedia_Factory.RoundFlatCheckbox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.T_Hue_Degrees = New SocialMedia_Factory.TextboxButton()
        Me.ExpandCollapsePanel18 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.T_Rotate_Degrees = New SocialMedia_Factory.TextboxButton()
        Me.ExpandCollapsePanel19 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.T_RotateBounded_Degrees = New SocialMedia_Factory.TextboxButton()
        Me.ExpandCollapsePanel20 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.T_RoundedCorners_Radius = New SocialMedia_Factory.TextboxButton()
        Me.CB_RoundedCorners_BottomLeft = New SocialMedia_Factory.RoundFlatCheckbox()
        Me.CB_RoundedCorners_BottomRight = New SocialMedia_Factory.RoundFlatCheckbox()
        Me.CB_RoundedCorners_TopRight = New SocialMedia_Factory.RoundFlatCheckbox()
        Me.CB_RoundedCorners_TopLeft = New SocialMedia_Factory.RoundFlatCheckbox()
        Me.ExpandCollapsePanel21 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.T_Saturation_Percentage = New SocialMedia_Factory.FlatTrackBar()
        Me.ExpandCollapsePanel22 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.T_Tint_ColorRGB = New SocialMedia_Factory.TextboxButton()
        Me.ExpandCollapsePanel1 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.T_Vignette_ColorRGB = New SocialMedia_Factory.TextboxButton()
        Me.ExpandCollapsePanel2 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.T_Quality_Percentage = New SocialMedia_Factory.FlatTrackBar()
        Me.ExpandCollapsePanel3 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CBox_Resolution_Unit = New SocialMedia_Factory.FlatComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.T_Resolution_Vertical = New SocialMedia_Factory.TextboxButton()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.T_Resolution_Horizontal = New SocialMedia_Factory.TextboxButton()
        Me.ExpandCollapsePanel23 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.T_Mask_Opacity = New SocialMedia_Factory.FlatTrackBar()
        Me.T_Mask_Y = New SocialMedia_Factory.TextboxButton()
        Me.T_Mask_X = New SocialMedia_Factory.TextboxButton()
        Me.T_Mask_Height = New SocialMedia_Factory.TextboxButton()
        Me.T_Mask_Width = New SocialMedia_Factory.TextboxButton()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.T_Mask_MaskImage = New SocialMedia_Factory.TextboxButton()
        Me.ExpandCollapsePanel24 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.T_Overlay_Opacity = New SocialMedia_Factory.FlatTrackBar()
        Me.T_Overlay_Y = New SocialMedia_Factory.TextboxButton()
        Me.T_Overlay_X = New SocialMedia_Factory.TextboxButton()
        Me.T_Overlay_Height = New SocialMedia_Factory.TextboxButton()
        Me.T_Overlay_Width = New SocialMedia_Factory.TextboxButton()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.T_Overlay_MaskImage = New SocialMedia_Factory.TextboxButton()
        Me.ExpandCollapsePanel25 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.T_Pixelate_PixelSize = New SocialMedia_Factory.TextboxButton()
        Me.T_Pixelate_Y = New SocialMedia_Factory.TextboxButton()
        Me.T_Pixelate_X = New SocialMedia_Factory.TextboxButton()
        Me.T_Pixelate_Height = New SocialMedia_Factory.TextboxButton()
        Me.T_Pixelate_Width = New SocialMedia_Factory.TextboxButton()
        Me.ExpandCollapsePanel26 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.T_Alpha_Percentage = New SocialMedia_Factory.FlatTrackBar()
        Me.ExpandCollapsePanel27 = New SocialMedia_Factory.ExpandCollapsePanel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.T_BitDepth_Value = New SocialMedia_Factory.RoundedTextbox()
        Me.P_TITLE.SuspendLayout()
        Me.FLP_Tasks.SuspendLayout()
        Me.FLP_TasksSettings.SuspendLayout()
        Me.P_Format.SuspendLayout()
        Me.P_Resize.SuspendLayout()
        Me.P_Watermark.SuspendLayout()
        Me.ExpandCollapsePanel4.SuspendLayout()
        Me.ExpandCollapsePanel5.SuspendLayout()
        Me.ExpandCollapsePanel6.SuspendLayout()
        Me.ExpandCollapsePanel7.SuspendLayout()
        Me.ExpandCollapsePanel8.SuspendLayout()
        Me.ExpandCollapsePanel9.SuspendLayout()
        Me.ExpandCollapsePanel10.SuspendLayout()
        Me.ExpandCollapsePanel11.SuspendLayout()
        Me.ExpandCollapsePanel12.SuspendLayout()
        Me.ExpandCollapsePanel13.SuspendLayout()
        Me.ExpandCollapsePanel14.SuspendLayout()
        Me.ExpandCollapsePanel15.SuspendLayout()
        Me.ExpandCollapsePanel16.SuspendLayout()
        Me.ExpandCollapsePanel17.SuspendLayout()
        Me.ExpandCollapsePanel18.SuspendLayout()
        Me.ExpandCollapsePanel19.SuspendLayout()
        Me.ExpandCollapsePanel20.SuspendLayout()
        Me.ExpandCollapsePanel21.SuspendLayout()
        Me.ExpandCollapsePanel22.SuspendLayout()
        Me.ExpandCollapsePanel1.SuspendLayout()
        Me.ExpandCollapsePanel2.SuspendLayout()
        Me.ExpandCollapsePanel3.SuspendLayout()
        Me.ExpandCollapsePanel23.SuspendLayout()
        Me.ExpandCollapsePanel24.SuspendLayout()
        Me.ExpandCollapsePanel25.SuspendLayout()
        Me.ExpandCollapsePanel26.SuspendLayout()
        Me.ExpandCollapsePanel27.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_apptitle
        '
        Me.L_apptitle.AutoSize = True
        Me.L_apptitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_apptitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.L_apptitle.Location = New System.Drawing.Point(10, 4)
        Me.L_apptitle.Name = "L_apptitle"
        Me.L_apptitle.Size = New System.Drawing.Size(210, 19)
        Me.L_apptitle.TabIndex = 2
        Me.L_apptitle.Text = "Image Manipulation Settings"
        '
        'P_t
        '
        Me.P_t.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_t.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_t.Location = New System.Drawing.Point(0, 26)
        Me.P_t.Name = "P_t"
        Me.P_t.Size = New System.Drawing.Size(668, 1)
        Me.P_t.TabIndex = 12
        '
        'P_TITLE
        '
        Me.P_TITLE.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_TITLE.Controls.Add(Me.L_apptitle)
        Me.P_TITLE.Controls.Add(Me.P_t)
        Me.P_TITLE.Controls.Add(Me.Button_close)
        Me.P_TITLE.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_TITLE.Location = New System.Drawing.Point(2, 2)
        Me.P_TITLE.Name = "P_TITLE"
        Me.P_TITLE.Size = New System.Drawing.Size(668, 27)
        Me.P_TITLE.TabIndex = 102
        '
        'Button_close
        '
        Me.Button_close.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_close.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Button_close.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_close.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_close.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.Button_close.FlatAppearance.BorderSize = 0
        Me.Button_close.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Button_close.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Button_close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_close.Image = My.Resources.Resources.close20
        Me.Button_close.Location = New System.Drawing.Point(619, 0)
        Me.Button_close.Name = "Button_close"
        Me.Button_close.Size = New System.Drawing.Size(49, 26)
        Me.Button_close.TabIndex = 10
        Me.Button_close.UseVisualStyleBackColor = False
        '
        'P_d
        '
        Me.P_d.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_d.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_d.Location = New System.Drawing.Point(2, 557)
        Me.P_d.Name = "P_d"
        Me.P_d.Size = New System.Drawing.Size(668, 2)
        Me.P_d.TabIndex = 101
        '
        'P_u
        '
        Me.P_u.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_u.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_u.Location = New System.Drawing.Point(2, 0)
        Me.P_u.Name = "P_u"
        Me.P_u.Size = New System.Drawing.Size(668, 2)
        Me.P_u.TabIndex = 100
        '
        'P_r
        '
        Me.P_r.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.P_r.Location = New System.Drawing.Point(670, 0)
        Me.P_r.Name = "P_r"
        Me.P_r.Size = New System.Drawing.Size(2, 559)
        Me.P_r.TabIndex = 99
        '
        'P_l
        '
        Me.P_l.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_l.Dock = System.Windows.Forms.DockStyle.Left
        Me.P_l.Location = New System.Drawing.Point(0, 0)
        Me.P_l.Name = "P_l"
        Me.P_l.Size = New System.Drawing.Size(2, 559)
        Me.P_l.TabIndex = 98
        '
        'FLP_Tasks
        '
        Me.FLP_Tasks.AutoScroll = True
        Me.FLP_Tasks.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.FLP_Tasks.Controls.Add(Me.K_Format)
        Me.FLP_Tasks.Controls.Add(Me.K_Resize)
        Me.FLP_Tasks.Controls.Add(Me.K_Watermark)
        Me.FLP_Tasks.Controls.Add(Me.K_ReplaceColor)
        Me.FLP_Tasks.Controls.Add(Me.K_Contrast)
        Me.FLP_Tasks.Controls.Add(Me.K_Brightness)
        Me.FLP_Tasks.Controls.Add(Me.K_BackgroundColor)
        Me.FLP_Tasks.Controls.Add(Me.K_GaussianBlur)
        Me.FLP_Tasks.Controls.Add(Me.K_Constrain)
        Me.FLP_Tasks.Controls.Add(Me.K_Crop)
        Me.FLP_Tasks.Controls.Add(Me.K_EntropyCrop)
        Me.FLP_Tasks.Controls.Add(Me.K_Flip)
        Me.FLP_Tasks.Controls.Add(Me.K_Filter)
        Me.FLP_Tasks.Controls.Add(Me.K_Hue)
        Me.FLP_Tasks.Controls.Add(Me.K_Gamma)
        Me.FLP_Tasks.Controls.Add(Me.K_GaussianSharpen)
        Me.FLP_Tasks.Controls.Add(Me.K_Halftone)
        Me.FLP_Tasks.Controls.Add(Me.K_Rotate)
        Me.FLP_Tasks.Controls.Add(Me.K_RotateBounded)
        Me.FLP_Tasks.Controls.Add(Me.K_RoundedCorners)
        Me.FLP_Tasks.Controls.Add(Me.K_Saturation)
        Me.FLP_Tasks.Controls.Add(Me.K_Tint)
        Me.FLP_Tasks.Controls.Add(Me.K_Vignette)
        Me.FLP_Tasks.Controls.Add(Me.K_Quality)
        Me.FLP_Tasks.Controls.Add(Me.K_Mask)
        Me.FLP_Tasks.Controls.Add(Me.K_Overlay)
        Me.FLP_Tasks.Controls.Add(Me.K_Resolution)
        Me.FLP_Tasks.Controls.Add(Me.K_Pixelate)
        Me.FLP_Tasks.Controls.Add(Me.K_Alpha)
        Me.FLP_Tasks.Controls.Add(Me.K_BitDepth)
        Me.FLP_Tasks.Dock = System.Windows.Forms.DockStyle.Left
        Me.FLP_Tasks.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FLP_Tasks.Location = New System.Drawing.Point(2, 29)
        Me.FLP_Tasks.Name = "FLP_Tasks"
        Me.FLP_Tasks.Size = New System.Drawing.Size(145, 528)
        Me.FLP_Tasks.TabIndex = 103
        Me.FLP_Tasks.WrapContents = False
        '
        'K_Format
        '
        Me.K_Format.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_Format.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_Format.Checked = False
        Me.K_Format.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_Format.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_Format.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_Format.Location = New System.Drawing.Point(3, 3)
        Me.K_Format.Name = "K_Format"
        Me.K_Format.Size = New System.Drawing.Size(120, 17)
        Me.K_Format.TabIndex = 0
        Me.K_Format.Text = "Format"
        '
        'K_Resize
        '
        Me.K_Resize.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_Resize.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_Resize.Checked = False
        Me.K_Resize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_Resize.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_Resize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_Resize.Location = New System.Drawing.Point(3, 26)
        Me.K_Resize.Name = "K_Resize"
        Me.K_Resize.Size = New System.Drawing.Size(120, 17)
        Me.K_Resize.TabIndex = 1
        Me.K_Resize.Text = "Resize"
        '
        'K_Watermark
        '
        Me.K_Watermark.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_Watermark.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_Watermark.Checked = False
        Me.K_Watermark.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_Watermark.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_Watermark.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_Watermark.Location = New System.Drawing.Point(3, 49)
        Me.K_Watermark.Name = "K_Watermark"
        Me.K_Watermark.Size = New System.Drawing.Size(120, 17)
        Me.K_Watermark.TabIndex = 2
        Me.K_Watermark.Text = "Watermark"
        '
        'K_ReplaceColor
        '
        Me.K_ReplaceColor.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_ReplaceColor.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_ReplaceColor.Checked = False
        Me.K_ReplaceColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_ReplaceColor.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_ReplaceColor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_ReplaceColor.Location = New System.Drawing.Point(3, 72)
        Me.K_ReplaceColor.Name = "K_ReplaceColor"
        Me.K_ReplaceColor.Size = New System.Drawing.Size(120, 17)
        Me.K_ReplaceColor.TabIndex = 3
        Me.K_ReplaceColor.Text = "ReplaceColor"
        '
        'K_Contrast
        '
        Me.K_Contrast.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_Contrast.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_Contrast.Checked = False
        Me.K_Contrast.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_Contrast.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_Contrast.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_Contrast.Location = New System.Drawing.Point(3, 95)
        Me.K_Contrast.Name = "K_Contrast"
        Me.K_Contrast.Size = New System.Drawing.Size(120, 17)
        Me.K_Contrast.TabIndex = 4
        Me.K_Contrast.Text = "Contrast"
        '
        'K_Brightness
        '
        Me.K_Brightness.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_Brightness.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_Brightness.Checked = False
        Me.K_Brightness.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_Brightness.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_Brightness.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_Brightness.Location = New System.Drawing.Point(3, 118)
        Me.K_Brightness.Name = "K_Brightness"
        Me.K_Brightness.Size = New System.Drawing.Size(120, 17)
        Me.K_Brightness.TabIndex = 5
        Me.K_Brightness.Text = "Brightness"
        '
        'K_BackgroundColor
        '
        Me.K_BackgroundColor.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_BackgroundColor.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_BackgroundColor.Checked = False
        Me.K_BackgroundColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_BackgroundColor.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_BackgroundColor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_BackgroundColor.Location = New System.Drawing.Point(3, 141)
        Me.K_BackgroundColor.Name = "K_BackgroundColor"
        Me.K_BackgroundColor.Size = New System.Drawing.Size(120, 17)
        Me.K_BackgroundColor.TabIndex = 6
        Me.K_BackgroundColor.Text = "BackgroundColor"
        '
        'K_GaussianBlur
        '
        Me.K_GaussianBlur.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_GaussianBlur.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_GaussianBlur.Checked = False
        Me.K_GaussianBlur.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_GaussianBlur.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_GaussianBlur.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_GaussianBlur.Location = New System.Drawing.Point(3, 164)
        Me.K_GaussianBlur.Name = "K_GaussianBlur"
        Me.K_GaussianBlur.Size = New System.Drawing.Size(120, 17)
        Me.K_GaussianBlur.TabIndex = 7
        Me.K_GaussianBlur.Text = "GaussianBlur"
        '
        'K_Constrain
        '
        Me.K_Constrain.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_Constrain.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_Constrain.Checked = False
        Me.K_Constrain.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_Constrain.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_Constrain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_Constrain.Location = New System.Drawing.Point(3, 187)
        Me.K_Constrain.Name = "K_Constrain"
        Me.K_Constrain.Size = New System.Drawing.Size(120, 17)
        Me.K_Constrain.TabIndex = 8
        Me.K_Constrain.Text = "Constrain"
        '
        'K_Crop
        '
        Me.K_Crop.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_Crop.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_Crop.Checked = False
        Me.K_Crop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_Crop.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_Crop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_Crop.Location = New System.Drawing.Point(3, 210)
        Me.K_Crop.Name = "K_Crop"
        Me.K_Crop.Size = New System.Drawing.Size(120, 17)
        Me.K_Crop.TabIndex = 9
        Me.K_Crop.Text = "Crop"
        '
        'K_EntropyCrop
        '
        Me.K_EntropyCrop.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_EntropyCrop.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_EntropyCrop.Checked = False
        Me.K_EntropyCrop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_EntropyCrop.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_EntropyCrop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_EntropyCrop.Location = New System.Drawing.Point(3, 233)
        Me.K_EntropyCrop.Name = "K_EntropyCrop"
        Me.K_EntropyCrop.Size = New System.Drawing.Size(120, 17)
        Me.K_EntropyCrop.TabIndex = 10
        Me.K_EntropyCrop.Text = "EntropyCrop"
        '
        'K_Flip
        '
        Me.K_Flip.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_Flip.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_Flip.Checked = False
        Me.K_Flip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_Flip.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_Flip.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_Flip.Location = New System.Drawing.Point(3, 256)
        Me.K_Flip.Name = "K_Flip"
        Me.K_Flip.Size = New System.Drawing.Size(120, 17)
        Me.K_Flip.TabIndex = 11
        Me.K_Flip.Text = "Flip"
        '
        'K_Filter
        '
        Me.K_Filter.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_Filter.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_Filter.Checked = False
        Me.K_Filter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_Filter.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_Filter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_Filter.Location = New System.Drawing.Point(3, 279)
        Me.K_Filter.Name = "K_Filter"
        Me.K_Filter.Size = New System.Drawing.Size(120, 17)
        Me.K_Filter.TabIndex = 12
        Me.K_Filter.Text = "Filter"
        '
        'K_Hue
        '
        Me.K_Hue.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_Hue.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_Hue.Checked = False
        Me.K_Hue.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_Hue.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_Hue.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_Hue.Location = New System.Drawing.Point(3, 302)
        Me.K_Hue.Name = "K_Hue"
        Me.K_Hue.Size = New System.Drawing.Size(120, 17)
        Me.K_Hue.TabIndex = 13
        Me.K_Hue.Text = "Hue"
        '
        'K_Gamma
        '
        Me.K_Gamma.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_Gamma.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_Gamma.Checked = False
        Me.K_Gamma.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_Gamma.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_Gamma.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_Gamma.Location = New System.Drawing.Point(3, 325)
        Me.K_Gamma.Name = "K_Gamma"
        Me.K_Gamma.Size = New System.Drawing.Size(120, 17)
        Me.K_Gamma.TabIndex = 14
        Me.K_Gamma.Text = "Gamma"
        '
        'K_GaussianSharpen
        '
        Me.K_GaussianSharpen.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_GaussianSharpen.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_GaussianSharpen.Checked = False
        Me.K_GaussianSharpen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_GaussianSharpen.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_GaussianSharpen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_GaussianSharpen.Location = New System.Drawing.Point(3, 348)
        Me.K_GaussianSharpen.Name = "K_GaussianSharpen"
        Me.K_GaussianSharpen.Size = New System.Drawing.Size(120, 17)
        Me.K_GaussianSharpen.TabIndex = 15
        Me.K_GaussianSharpen.Text = "GaussianSharpen"
        '
        'K_Halftone
        '
        Me.K_Halftone.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_Halftone.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_Halftone.Checked = False
        Me.K_Halftone.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_Halftone.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_Halftone.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_Halftone.Location = New System.Drawing.Point(3, 371)
        Me.K_Halftone.Name = "K_Halftone"
        Me.K_Halftone.Size = New System.Drawing.Size(120, 17)
        Me.K_Halftone.TabIndex = 16
        Me.K_Halftone.Text = "Halftone"
        '
        'K_Rotate
        '
        Me.K_Rotate.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_Rotate.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_Rotate.Checked = False
        Me.K_Rotate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_Rotate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_Rotate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_Rotate.Location = New System.Drawing.Point(3, 394)
        Me.K_Rotate.Name = "K_Rotate"
        Me.K_Rotate.Size = New System.Drawing.Size(120, 17)
        Me.K_Rotate.TabIndex = 17
        Me.K_Rotate.Text = "Rotate"
        '
        'K_RotateBounded
        '
        Me.K_RotateBounded.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_RotateBounded.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_RotateBounded.Checked = False
        Me.K_RotateBounded.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_RotateBounded.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_RotateBounded.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_RotateBounded.Location = New System.Drawing.Point(3, 417)
        Me.K_RotateBounded.Name = "K_RotateBounded"
        Me.K_RotateBounded.Size = New System.Drawing.Size(120, 17)
        Me.K_RotateBounded.TabIndex = 18
        Me.K_RotateBounded.Text = "RotateBounded"
        '
        'K_RoundedCorners
        '
        Me.K_RoundedCorners.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_RoundedCorners.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_RoundedCorners.Checked = False
        Me.K_RoundedCorners.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_RoundedCorners.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_RoundedCorners.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_RoundedCorners.Location = New System.Drawing.Point(3, 440)
        Me.K_RoundedCorners.Name = "K_RoundedCorners"
        Me.K_RoundedCorners.Size = New System.Drawing.Size(120, 17)
        Me.K_RoundedCorners.TabIndex = 19
        Me.K_RoundedCorners.Text = "RoundedCorners"
        '
        'K_Saturation
        '
        Me.K_Saturation.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_Saturation.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_Saturation.Checked = False
        Me.K_Saturation.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_Saturation.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_Saturation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_Saturation.Location = New System.Drawing.Point(3, 463)
        Me.K_Saturation.Name = "K_Saturation"
        Me.K_Saturation.Size = New System.Drawing.Size(120, 17)
        Me.K_Saturation.TabIndex = 20
        Me.K_Saturation.Text = "Saturation"
        '
        'K_Tint
        '
        Me.K_Tint.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_Tint.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_Tint.Checked = False
        Me.K_Tint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_Tint.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_Tint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_Tint.Location = New System.Drawing.Point(3, 486)
        Me.K_Tint.Name = "K_Tint"
        Me.K_Tint.Size = New System.Drawing.Size(120, 17)
        Me.K_Tint.TabIndex = 21
        Me.K_Tint.Text = "Tint"
        '
        'K_Vignette
        '
        Me.K_Vignette.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_Vignette.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_Vignette.Checked = False
        Me.K_Vignette.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_Vignette.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_Vignette.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_Vignette.Location = New System.Drawing.Point(3, 509)
        Me.K_Vignette.Name = "K_Vignette"
        Me.K_Vignette.Size = New System.Drawing.Size(120, 17)
        Me.K_Vignette.TabIndex = 22
        Me.K_Vignette.Text = "Vignette"
        '
        'K_Quality
        '
        Me.K_Quality.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_Quality.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_Quality.Checked = False
        Me.K_Quality.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_Quality.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_Quality.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_Quality.Location = New System.Drawing.Point(3, 532)
        Me.K_Quality.Name = "K_Quality"
        Me.K_Quality.Size = New System.Drawing.Size(120, 17)
        Me.K_Quality.TabIndex = 23
        Me.K_Quality.Text = "Quality"
        '
        'K_Mask
        '
        Me.K_Mask.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_Mask.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_Mask.Checked = False
        Me.K_Mask.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_Mask.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_Mask.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_Mask.Location = New System.Drawing.Point(3, 555)
        Me.K_Mask.Name = "K_Mask"
        Me.K_Mask.Size = New System.Drawing.Size(120, 17)
        Me.K_Mask.TabIndex = 24
        Me.K_Mask.Text = "Mask"
        '
        'K_Overlay
        '
        Me.K_Overlay.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_Overlay.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_Overlay.Checked = False
        Me.K_Overlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_Overlay.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_Overlay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_Overlay.Location = New System.Drawing.Point(3, 578)
        Me.K_Overlay.Name = "K_Overlay"
        Me.K_Overlay.Size = New System.Drawing.Size(120, 17)
        Me.K_Overlay.TabIndex = 25
        Me.K_Overlay.Text = "Overlay"
        '
        'K_Resolution
        '
        Me.K_Resolution.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_Resolution.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_Resolution.Checked = False
        Me.K_Resolution.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_Resolution.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_Resolution.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_Resolution.Location = New System.Drawing.Point(3, 601)
        Me.K_Resolution.Name = "K_Resolution"
        Me.K_Resolution.Size = New System.Drawing.Size(120, 17)
        Me.K_Resolution.TabIndex = 26
        Me.K_Resolution.Text = "Resolution"
        '
        'K_Pixelate
        '
        Me.K_Pixelate.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_Pixelate.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_Pixelate.Checked = False
        Me.K_Pixelate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_Pixelate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_Pixelate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_Pixelate.Location = New System.Drawing.Point(3, 624)
        Me.K_Pixelate.Name = "K_Pixelate"
        Me.K_Pixelate.Size = New System.Drawing.Size(120, 17)
        Me.K_Pixelate.TabIndex = 27
        Me.K_Pixelate.Text = "Pixelate"
        '
        'K_Alpha
        '
        Me.K_Alpha.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_Alpha.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_Alpha.Checked = False
        Me.K_Alpha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_Alpha.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_Alpha.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_Alpha.Location = New System.Drawing.Point(3, 647)
        Me.K_Alpha.Name = "K_Alpha"
        Me.K_Alpha.Size = New System.Drawing.Size(120, 17)
        Me.K_Alpha.TabIndex = 28
        Me.K_Alpha.Text = "Alpha"
        '
        'K_BitDepth
        '
        Me.K_BitDepth.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.K_BitDepth.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.K_BitDepth.Checked = False
        Me.K_BitDepth.Cursor = System.Windows.Forms.Cursors.Hand
        Me.K_BitDepth.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.K_BitDepth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.K_BitDepth.Location = New System.Drawing.Point(3, 670)
        Me.K_BitDepth.Name = "K_BitDepth"
        Me.K_BitDepth.Size = New System.Drawing.Size(120, 17)
        Me.K_BitDepth.TabIndex = 29
        Me.K_BitDepth.Text = "BitDepth"
        '
        'FLP_TasksSettings
        '
        Me.FLP_TasksSettings.AutoScroll = True
        Me.FLP_TasksSettings.BackColor = System.Drawing.Color.White
        Me.FLP_TasksSettings.Controls.Add(Me.P_Format)
        Me.FLP_TasksSettings.Controls.Add(Me.P_Resize)
        Me.FLP_TasksSettings.Controls.Add(Me.P_Watermark)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel4)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel5)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel6)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel7)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel8)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel9)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel10)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel11)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel12)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel13)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel14)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel15)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel16)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel17)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel18)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel19)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel20)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel21)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel22)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel1)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel2)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel3)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel23)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel24)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel25)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel26)
        Me.FLP_TasksSettings.Controls.Add(Me.ExpandCollapsePanel27)
        Me.FLP_TasksSettings.Dock = System.Windows.Forms.DockStyle.Right
        Me.FLP_TasksSettings.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FLP_TasksSettings.Location = New System.Drawing.Point(153, 29)
        Me.FLP_TasksSettings.Name = "FLP_TasksSettings"
        Me.FLP_TasksSettings.Size = New System.Drawing.Size(517, 528)
        Me.FLP_TasksSettings.TabIndex = 104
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
        Me.P_Format.Location = New System.Drawing.Point(3, 3)
        Me.P_Format.Name = "P_Format"
        Me.P_Format.RoundCornerRadius = 9
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
