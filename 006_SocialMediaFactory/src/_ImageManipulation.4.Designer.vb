Partial Class _ImageManipulation
    Inherits System.Windows.Forms.Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(_ImageManipulation))
        Me.T_BackgroundColor_ColorRGB.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_BackgroundColor_ColorRGB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_BackgroundColor_ColorRGB.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.paintpalette_16
        Me.T_BackgroundColor_ColorRGB.Location = New System.Drawing.Point(11, 35)
        Me.T_BackgroundColor_ColorRGB.MaxLength = 32767
        Me.T_BackgroundColor_ColorRGB.MultiLine = False
        Me.T_BackgroundColor_ColorRGB.Name = "T_BackgroundColor_ColorRGB"
        Me.T_BackgroundColor_ColorRGB.ReadOnly = False
        Me.T_BackgroundColor_ColorRGB.Size = New System.Drawing.Size(168, 25)
        Me.T_BackgroundColor_ColorRGB.TabIndex = 116
        Me.T_BackgroundColor_ColorRGB.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_BackgroundColor_ColorRGB.ToolTipButton = "Set Color"
        Me.T_BackgroundColor_ColorRGB.ToolTipTextbox = ""
        Me.T_BackgroundColor_ColorRGB.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.paintpalette_16
        Me.T_BackgroundColor_ColorRGB.UseSystemPasswordChar = False
        Me.T_BackgroundColor_ColorRGB.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_BackgroundColor_ColorRGB.WaterMarkText = "Background Color"
        '
        'ExpandCollapsePanel8
        '
        Me.ExpandCollapsePanel8.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel8.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ExpandCollapsePanel8.Controls.Add(Me.Label12)
        Me.ExpandCollapsePanel8.Controls.Add(Me.Label11)
        Me.ExpandCollapsePanel8.Controls.Add(Me.Label10)
        Me.ExpandCollapsePanel8.Controls.Add(Me.T_GaussianBlur_Threshold)
        Me.ExpandCollapsePanel8.Controls.Add(Me.T_GaussianBlur_Size)
        Me.ExpandCollapsePanel8.Controls.Add(Me.T_GaussianBlur_Sigma)
        Me.ExpandCollapsePanel8.Expanded = False
        Me.ExpandCollapsePanel8.ExpandedSize = New System.Drawing.Size(188, 127)
        Me.ExpandCollapsePanel8.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel8.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel8.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel8.HeaderHasBackColor = True
        Me.ExpandCollapsePanel8.HeaderHotIcon = Nothing
        Me.ExpandCollapsePanel8.HeaderIcon = Nothing
        Me.ExpandCollapsePanel8.HeaderText = "GaussianBlur"
        Me.ExpandCollapsePanel8.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel8.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel8.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel8.IconExpand = CType(resources.GetObject("ExpandCollapsePanel8.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel8.Location = New System.Drawing.Point(3, 220)
        Me.ExpandCollapsePanel8.Name = "ExpandCollapsePanel8"
        Me.ExpandCollapsePanel8.RoundCornerRadius = 9
        Me.ExpandCollapsePanel8.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.ExpandCollapsePanel8.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ExpandCollapsePanel8.Size = New System.Drawing.Size(188, 25)
        Me.ExpandCollapsePanel8.TabIndex = 7
        Me.ExpandCollapsePanel8.Text = "ExpandCollapsePanel8"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(9, 99)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(58, 13)
        Me.Label12.TabIndex = 129
        Me.Label12.Text = "Threshold:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(9, 68)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(30, 13)
        Me.Label11.TabIndex = 128
        Me.Label11.Text = "Size:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(9, 39)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 13)
        Me.Label10.TabIndex = 127
        Me.Label10.Text = "Sigma:"
        '
        'T_GaussianBlur_Threshold
        '
        Me.T_GaussianBlur_Threshold.AutoCompleteCustomSource = Nothing
        Me.T_GaussianBlur_Threshold.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_GaussianBlur_Threshold.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_GaussianBlur_Threshold.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_GaussianBlur_Threshold.ButtonBorderSize = 1
        Me.T_GaussianBlur_Threshold.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        Me.T_GaussianBlur_Threshold.ButtonMouseOverBackColor = System.Drawing.Color.Red
        Me.T_GaussianBlur_Threshold.ButtonVisible = False
        Me.T_GaussianBlur_Threshold.FilledButtonImage = CType(resources.GetObject("T_GaussianBlur_Threshold.FilledButtonImage"), System.Drawing.Image)
        Me.T_GaussianBlur_Threshold.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_GaussianBlur_Threshold.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_GaussianBlur_Threshold.HoverButtonImage = CType(resources.GetObject("T_GaussianBlur_Threshold.HoverButtonImage"), System.Drawing.Image)
        Me.T_GaussianBlur_Threshold.Location = New System.Drawing.Point(72, 95)
        Me.T_GaussianBlur_Threshold.MaxLength = 32767
        Me.T_GaussianBlur_Threshold.MultiLine = False
        Me.T_GaussianBlur_Threshold.Name = "T_GaussianBlur_Threshold"
        Me.T_GaussianBlur_Threshold.ReadOnly = False
        Me.T_GaussianBlur_Threshold.Size = New System.Drawing.Size(107, 25)
        Me.T_GaussianBlur_Threshold.TabIndex = 115
        Me.T_GaussianBlur_Threshold.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.T_GaussianBlur_Threshold.ToolTipButton = ""
        Me.T_GaussianBlur_Threshold.ToolTipTextbox = ""
        Me.T_GaussianBlur_Threshold.UnFilledButtonImage = CType(resources.GetObject("T_GaussianBlur_Threshold.UnFilledButtonImage"), System.Drawing.Image)
        Me.T_GaussianBlur_Threshold.UseSystemPasswordChar = False
        Me.T_GaussianBlur_Threshold.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_GaussianBlur_Threshold.WaterMarkText = "Threshold"
        '
        'T_GaussianBlur_Size
        '
        Me.T_GaussianBlur_Size.AutoCompleteCustomSource = Nothing
        Me.T_GaussianBlur_Size.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_GaussianBlur_Size.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_GaussianBlur_Size.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_GaussianBlur_Size.ButtonBorderSize = 1
        Me.T_GaussianBlur_Size.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        Me.T_GaussianBlur_Size.ButtonMouseOverBackColor = System.Drawing.Color.Red
        Me.T_GaussianBlur_Size.ButtonVisible = False
        Me.T_GaussianBlur_Size.FilledButtonImage = CType(resources.GetObject("T_GaussianBlur_Size.FilledButtonImage"), System.Drawing.Image)
        Me.T_GaussianBlur_Size.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_GaussianBlur_Size.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_GaussianBlur_Size.HoverButtonImage = CType(resources.GetObject("T_GaussianBlur_Size.HoverButtonImage"), System.Drawing.Image)
        Me.T_GaussianBlur_Size.Location = New System.Drawing.Point(72, 64)
        Me.T_GaussianBlur_Size.MaxLength = 32767
        Me.T_GaussianBlur_Size.MultiLine = False
        Me.T_GaussianBlur_Size.Name = "T_GaussianBlur_Size"
        Me.T_GaussianBlur_Size.ReadOnly = False
        Me.T_GaussianBlur_Size.Size = New System.Drawing.Size(107, 25)
        Me.T_GaussianBlur_Size.TabIndex = 114
        Me.T_GaussianBlur_Size.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.T_GaussianBlur_Size.ToolTipButton = ""
        Me.T_GaussianBlur_Size.ToolTipTextbox = ""
        Me.T_GaussianBlur_Size.UnFilledButtonImage = CType(resources.GetObject("T_GaussianBlur_Size.UnFilledButtonImage"), System.Drawing.Image)
        Me.T_GaussianBlur_Size.UseSystemPasswordChar = False
        Me.T_GaussianBlur_Size.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_GaussianBlur_Size.WaterMarkText = "Size"
        '
        'T_GaussianBlur_Sigma
        '
        Me.T_GaussianBlur_Sigma.AutoCompleteCustomSource = Nothing
        Me.T_GaussianBlur_Sigma.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_GaussianBlur_Sigma.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_GaussianBlur_Sigma.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_GaussianBlur_Sigma.ButtonBorderSize = 1
        Me.T_GaussianBlur_Sigma.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        Me.T_GaussianBlur_Sigma.ButtonMouseOverBackColor = System.Drawing.Color.Red
        Me.T_GaussianBlur_Sigma.ButtonVisible = False
        Me.T_GaussianBlur_Sigma.FilledButtonImage = CType(resources.GetObject("T_GaussianBlur_Sigma.FilledButtonImage"), System.Drawing.Image)
        Me.T_GaussianBlur_Sigma.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_GaussianBlur_Sigma.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_GaussianBlur_Sigma.HoverButtonImage = CType(resources.GetObject("T_GaussianBlur_Sigma.HoverButtonImage"), System.Drawing.Image)
        Me.T_GaussianBlur_Sigma.Location = New System.Drawing.Point(72, 33)
        Me.T_GaussianBlur_Sigma.MaxLength = 32767
        Me.T_GaussianBlur_Sigma.MultiLine = False
        Me.T_GaussianBlur_Sigma.Name = "T_GaussianBlur_Sigma"
        Me.T_GaussianBlur_Sigma.ReadOnly = False
        Me.T_GaussianBlur_Sigma.Size = New System.Drawing.Size(107, 25)
        Me.T_GaussianBlur_Sigma.TabIndex = 113
        Me.T_GaussianBlur_Sigma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.T_GaussianBlur_Sigma.ToolTipButton = ""
        Me.T_GaussianBlur_Sigma.ToolTipTextbox = ""
        Me.T_GaussianBlur_Sigma.UnFilledButtonImage = CType(resources.GetObject("T_GaussianBlur_Sigma.UnFilledButtonImage"), System.Drawing.Image)
        Me.T_GaussianBlur_Sigma.UseSystemPasswordChar = False
        Me.T_GaussianBlur_Sigma.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_GaussianBlur_Sigma.WaterMarkText = "Sigma"
        '
        'ExpandCollapsePanel9
        '
        Me.ExpandCollapsePanel9.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel9.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel9.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ExpandCollapsePanel9.Controls.Add(Me.T_Constrain_Height)
        Me.ExpandCollapsePanel9.Controls.Add(Me.T_Constrain_Width)
        Me.ExpandCollapsePanel9.Expanded = False
        Me.ExpandCollapsePanel9.ExpandedSize = New System.Drawing.Size(188, 65)
        Me.ExpandCollapsePanel9.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel9.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel9.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel9.HeaderHasBackColor = True
        Me.ExpandCollapsePanel9.HeaderHotIcon = Nothing
        Me.ExpandCollapsePanel9.HeaderIcon = Nothing
        Me.ExpandCollapsePanel9.HeaderText = "Constrain"
        Me.ExpandCollapsePanel9.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel9.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel9.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel9.IconExpand = CType(resources.GetObject("ExpandCollapsePanel9.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel9.Location = New System.Drawing.Point(3, 251)
        Me.ExpandCollapsePanel9.Name = "ExpandCollapsePanel9"
        Me.ExpandCollapsePanel9.RoundCornerRadius = 9
        Me.ExpandCollapsePanel9.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.ExpandCollapsePanel9.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ExpandCollapsePanel9.Size = New System.Drawing.Size(188, 25)
        Me.ExpandCollapsePanel9.TabIndex = 8
        Me.ExpandCollapsePanel9.Text = "ExpandCollapsePanel9"
        '
        'T_Constrain_Height
        '
        Me.T_Constrain_Height.AutoCompleteCustomSource = Nothing
        Me.T_Constrain_Height.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Constrain_Height.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Constrain_Height.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_Constrain_Height.ButtonBorderSize = 1
        Me.T_Constrain_Height.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        Me.T_Constrain_Height.ButtonMouseOverBackColor = System.Drawing.Color.Red
        Me.T_Constrain_Height.ButtonVisible = False
        Me.T_Constrain_Height.FilledButtonImage = CType(resources.GetObject("T_Constrain_Height.FilledButtonImage"), System.Drawing.Image)
        Me.T_Constrain_Height.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Constrain_Height.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Constrain_Height.HoverButtonImage = CType(resources.GetObject("T_Constrain_Height.HoverButtonImage"), System.Drawing.Image)
        Me.T_Constrain_Height.Location = New System.Drawing.Point(97, 32)
        Me.T_Constrain_Height.MaxLength = 32767
        Me.T_Constrain_Height.MultiLine = False
        Me.T_Constrain_Height.Name = "T_Constrain_Height"
        Me.T_Constrain_Height.ReadOnly = False
        Me.T_Constrain_Height.Size = New System.Drawing.Size(80, 25)
        Me.T_Constrain_Height.TabIndex = 3
        Me.T_Constrain_Height.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.T_Constrain_Height.ToolTipButton = ""
        Me.T_Constrain_Height.ToolTipTextbox = ""
        Me.T_Constrain_Height.UnFilledButtonImage = CType(resources.GetObject("T_Constrain_Height.UnFilledButtonImage"), System.Drawing.Image)
        Me.T_Constrain_Height.UseSystemPasswordChar = False
        Me.T_Constrain_Height.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Constrain_Height.WaterMarkText = "Height"
        '
        'T_Constrain_Width
        '
        Me.T_Constrain_Width.AutoCompleteCustomSource = Nothing
        Me.T_Constrain_Width.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Constrain_Width.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Constrain_Width.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_Constrain_Width.ButtonBorderSize = 1
        Me.T_Constrain_Width.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        Me.T_Constrain_Width.ButtonMouseOverBackColor = System.Drawing.Color.Red
        Me.T_Constrain_Width.ButtonVisible = False
        Me.T_Constrain_Width.FilledButtonImage = CType(resources.GetObject("T_Constrain_Width.FilledButtonImage"), System.Drawing.Image)
        Me.T_Constrain_Width.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Constrain_Width.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Constrain_Width.HoverButtonImage = CType(resources.GetObject("T_Constrain_Width.HoverButtonImage"), System.Drawing.Image)
        Me.T_Constrain_Width.Location = New System.Drawing.Point(12, 32)
        Me.T_Constrain_Width.MaxLength = 32767
        Me.T_Constrain_Width.MultiLine = False
        Me.T_Constrain_Width.Name = "T_Constrain_Width"
        Me.T_Constrain_Width.ReadOnly = False
        Me.T_Constrain_Width.Size = New System.Drawing.Size(80, 25)
        Me.T_Constrain_Width.TabIndex = 2
        Me.T_Constrain_Width.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.T_Constrain_Width.ToolTipButton = ""
        Me.T_Constrain_Width.ToolTipTextbox = ""
        Me.T_Constrain_Width.UnFilledButtonImage = CType(resources.GetObject("T_Constrain_Width.UnFilledButtonImage"), System.Drawing.Image)
        Me.T_Constrain_Width.UseSystemPasswordChar = False
        Me.T_Constrain_Width.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Constrain_Width.WaterMarkText = "Width"
        '
        'ExpandCollapsePanel10
        '
        Me.ExpandCollapsePanel10.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel10.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ExpandCollapsePanel10.Controls.Add(Me.CBox_Crop_CropMode)
        Me.ExpandCollapsePanel10.Controls.Add(Me.Label13)
        Me.ExpandCollapsePanel10.Controls.Add(Me.T_Crop_Bottom)
        Me.ExpandCollapsePanel10.Controls.Add(Me.T_Crop_Right)
        Me.ExpandCollapsePanel10.Controls.Add(Me.T_Crop_Top)
        Me.ExpandCollapsePanel10.Controls.Add(Me.T_Crop_Left)
        Me.ExpandCollapsePanel10.Expanded = False
        Me.ExpandCollapsePanel10.ExpandedSize = New System.Drawing.Size(188, 130)
        Me.ExpandCollapsePanel10.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel10.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel10.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel10.HeaderHasBackColor = True
        Me.ExpandCollapsePanel10.HeaderHotIcon = Nothing
        Me.ExpandCollapsePanel10.HeaderIcon = Nothing
        Me.ExpandCollapsePanel10.HeaderText = "Crop"
        Me.ExpandCollapsePanel10.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel10.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel10.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel10.IconExpand = CType(resources.GetObject("ExpandCollapsePanel10.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel10.Location = New System.Drawing.Point(3, 282)
        Me.ExpandCollapsePanel10.Name = "ExpandCollapsePanel10"
        Me.ExpandCollapsePanel10.RoundCornerRadius = 9
        Me.ExpandCollapsePanel10.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.ExpandCollapsePanel10.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ExpandCollapsePanel10.Size = New System.Drawing.Size(188, 25)
        Me.ExpandCollapsePanel10.TabIndex = 9
        Me.ExpandCollapsePanel10.Text = "ExpandCollapsePanel10"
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
        Me.CBox_Crop_CropMode.Location = New System.Drawing.Point(70, 95)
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
        Me.Label13.Location = New System.Drawing.Point(8, 101)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(63, 13)
        Me.Label13.TabIndex = 104
        Me.Label13.Text = "Crop Mode:"
        '
        'T_Crop_Bottom
        '
        Me.T_Crop_Bottom.AutoCompleteCustomSource = Nothing
        Me.T_Crop_Bottom.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Crop_Bottom.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Crop_Bottom.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_Crop_Bottom.ButtonBorderSize = 1
        Me.T_Crop_Bottom.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        Me.T_Crop_Bottom.ButtonMouseOverBackColor = System.Drawing.Color.Red
        Me.T_Crop_Bottom.ButtonVisible = False
        Me.T_Crop_Bottom.FilledButtonImage = CType(resources.GetObject("T_Crop_Bottom.FilledButtonImage"), System.Drawing.Image)
        Me.T_Crop_Bottom.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Crop_Bottom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Crop_Bottom.HoverButtonImage = CType(resources.GetObject("T_Crop_Bottom.HoverButtonImage"), System.Drawing.Image)
        Me.T_Crop_Bottom.Location = New System.Drawing.Point(97, 64)
        Me.T_Crop_Bottom.MaxLength = 32767
        Me.T_Crop_Bottom.MultiLine = False
        Me.T_Crop_Bottom.Name = "T_Crop_Bottom"
        Me.T_Crop_Bottom.ReadOnly = False
        Me.T_Crop_Bottom.Size = New System.Drawing.Size(80, 25)
        Me.T_Crop_Bottom.TabIndex = 7
        Me.T_Crop_Bottom.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.T_Crop_Bottom.ToolTipButton = ""
        Me.T_Crop_Bottom.ToolTipTextbox = "Bottom"
        Me.T_Crop_Bottom.UnFilledButtonImage = CType(resources.GetObject("T_Crop_Bottom.UnFilledButtonImage"), System.Drawing.Image)
        Me.T_Crop_Bottom.UseSystemPasswordChar = False
        Me.T_Crop_Bottom.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Crop_Bottom.WaterMarkText = "Bottom"
        '
        'T_Crop_Right
        '
        Me.T_Crop_Right.AutoCompleteCustomSource = Nothing
        Me.T_Crop_Right.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Crop_Right.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Crop_Right.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_Crop_Right.ButtonBorderSize = 1
        Me.T_Crop_Right.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        Me.T_Crop_Right.ButtonMouseOverBackColor = System.Drawing.Color.Red
        Me.T_Crop_Right.ButtonVisible = False
        Me.T_Crop_Right.FilledButtonImage = CType(resources.GetObject("T_Crop_Right.FilledButtonImage"), System.Drawing.Image)
        Me.T_Crop_Right.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Crop_Right.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Crop_Right.HoverButtonImage = CType(resources.GetObject("T_Crop_Right.HoverButtonImage"), System.Drawing.Image)
        Me.T_Crop_Right.Location = New System.Drawing.Point(12, 64)
        Me.T_Crop_Right.MaxLength = 32767
        Me.T_Crop_Right.MultiLine = False
        Me.T_Crop_Right.Name = "T_Crop_Right"
        Me.T_Crop_Right.ReadOnly = False
        Me.T_Crop_Right.Size = New System.Drawing.Size(80, 25)
        Me.T_Crop_Right.TabIndex = 6
        Me.T_Crop_Right.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.T_Crop_Right.ToolTipButton = ""
        Me.T_Crop_Right.ToolTipTextbox = "Right"
        Me.T_Crop_Right.UnFilledButtonImage = CType(resources.GetObject("T_Crop_Right.UnFilledButtonImage"), System.Drawing.Image)
        Me.T_Crop_Right.UseSystemPasswordChar = False
        Me.T_Crop_Right.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Crop_Right.WaterMarkText = "Right"
        '
        'T_Crop_Top
        '
        Me.T_Crop_Top.AutoCompleteCustomSource = Nothing
        Me.T_Crop_Top.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Crop_Top.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Crop_Top.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_Crop_Top.ButtonBorderSize = 1
        Me.T_Crop_Top.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        Me.T_Crop_Top.ButtonMouseOverBackColor = System.Drawing.Color.Red
        Me.T_Crop_Top.ButtonVisible = False
        Me.T_Crop_Top.FilledButtonImage = CType(resources.GetObject("T_Crop_Top.FilledButtonImage"), System.Drawing.Image)
        Me.T_Crop_Top.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Crop_Top.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Crop_Top.HoverButtonImage = CType(resources.GetObject("T_Crop_Top.HoverButtonImage"), System.Drawing.Image)
        Me.T_Crop_Top.Location = New System.Drawing.Point(97, 33)
        Me.T_Crop_Top.MaxLength = 32767
        Me.T_Crop_Top.MultiLine = False
        Me.T_Crop_Top.Name = "T_Crop_Top"
        Me.T_Crop_Top.ReadOnly = False
        Me.T_Crop_Top.Size = New System.Drawing.Size(80, 25)
        Me.T_Crop_Top.TabIndex = 5
        Me.T_Crop_Top.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.T_Crop_Top.ToolTipButton = ""
        Me.T_Crop_Top.ToolTipTextbox = "Top"
        Me.T_Crop_Top.UnFilledButtonImage = CType(resources.GetObject("T_Crop_Top.UnFilledButtonImage"), System.Drawing.Image)
        Me.T_Crop_Top.UseSystemPasswordChar = False
        Me.T_Crop_Top.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Crop_Top.WaterMarkText = "Top"
        '
        'T_Crop_Left
        '
        Me.T_Crop_Left.AutoCompleteCustomSource = Nothing
        Me.T_Crop_Left.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Crop_Left.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Crop_Left.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_Crop_Left.ButtonBorderSize = 1
        Me.T_Crop_Left.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        Me.T_Crop_Left.ButtonMouseOverBackColor = System.Drawing.Color.Red
        Me.T_Crop_Left.ButtonVisible = False
        Me.T_Crop_Left.FilledButtonImage = CType(resources.GetObject("T_Crop_Left.FilledButtonImage"), System.Drawing.Image)
        Me.T_Crop_Left.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Crop_Left.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Crop_Left.HoverButtonImage = CType(resources.GetObject("T_Crop_Left.HoverButtonImage"), System.Drawing.Image)
        Me.T_Crop_Left.Location = New System.Drawing.Point(12, 33)
        Me.T_Crop_Left.MaxLength = 32767
        Me.T_Crop_Left.MultiLine = False
        Me.T_Crop_Left.Name = "T_Crop_Left"
        Me.T_Crop_Left.ReadOnly = False
        Me.T_Crop_Left.Size = New System.Drawing.Size(80, 25)
        Me.T_Crop_Left.TabIndex = 4
        Me.T_Crop_Left.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.T_Crop_Left.ToolTipButton = ""
        Me.T_Crop_Left.ToolTipTextbox = "Left"
        Me.T_Crop_Left.UnFilledButtonImage = CType(resources.GetObject("T_Crop_Left.UnFilledButtonImage"), System.Drawing.Image)
        Me.T_Crop_Left.UseSystemPasswordChar = False
        Me.T_Crop_Left.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Crop_Left.WaterMarkText = "Left"
        '
        'ExpandCollapsePanel11
        '
        Me.ExpandCollapsePanel11.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel11.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ExpandCollapsePanel11.Controls.Add(Me.Label14)
        Me.ExpandCollapsePanel11.Controls.Add(Me.T_EntropyCrop_ThresholdByte)
        Me.ExpandCollapsePanel11.Expanded = False
        Me.ExpandCollapsePanel11.ExpandedSize = New System.Drawing.Size(188, 67)
        Me.ExpandCollapsePanel11.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel11.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel11.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel11.HeaderHasBackColor = True
        Me.ExpandCollapsePanel11.HeaderHotIcon = Nothing
        Me.ExpandCollapsePanel11.HeaderIcon = Nothing
        Me.ExpandCollapsePanel11.HeaderText = "EntropyCrop"
        Me.ExpandCollapsePanel11.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel11.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel11.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel11.IconExpand = CType(resources.GetObject("ExpandCollapsePanel11.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel11.Location = New System.Drawing.Point(3, 313)
        Me.ExpandCollapsePanel11.Name = "ExpandCollapsePanel11"
        Me.ExpandCollapsePanel11.RoundCornerRadius = 9
        Me.ExpandCollapsePanel11.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.ExpandCollapsePanel11.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ExpandCollapsePanel11.Size = New System.Drawing.Size(188, 25)
        Me.ExpandCollapsePanel11.TabIndex = 10
        Me.ExpandCollapsePanel11.Text = "ExpandCollapsePanel11"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(8, 38)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(83, 13)
        Me.Label14.TabIndex = 105
        Me.Label14.Text = "Threshold Byte:"
        '
        'T_EntropyCrop_ThresholdByte
        '
        Me.T_EntropyCrop_ThresholdByte.AutoCompleteCustomSource = Nothing
        Me.T_EntropyCrop_ThresholdByte.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_EntropyCrop_ThresholdByte.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_EntropyCrop_ThresholdByte.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_EntropyCrop_ThresholdByte.ButtonBorderSize = 1
        Me.T_EntropyCrop_ThresholdByte.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        Me.T_EntropyCrop_ThresholdByte.ButtonMouseOverBackColor = System.Drawing.Color.Red
        Me.T_EntropyCrop_ThresholdByte.ButtonVisible = False
        Me.T_EntropyCrop_ThresholdByte.FilledButtonImage = CType(resources.GetObject("T_EntropyCrop_ThresholdByte.FilledButtonImage"), System.Drawing.Image)
        Me.T_EntropyCrop_ThresholdByte.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_EntropyCrop_ThresholdByte.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_EntropyCrop_ThresholdByte.HoverButtonImage = CType(resources.GetObject("T_EntropyCrop_ThresholdByte.HoverButtonImage"), System.Drawing.Image)
        Me.T_EntropyCrop_ThresholdByte.Location = New System.Drawing.Point(97, 33)
        Me.T_EntropyCrop_ThresholdByte.MaxLength = 32767
        Me.T_EntropyCrop_ThresholdByte.MultiLine = False
        Me.T_EntropyCrop_ThresholdByte.Name = "T_EntropyCrop_ThresholdByte"
        Me.T_EntropyCrop_ThresholdByte.ReadOnly = False
        Me.T_EntropyCrop_ThresholdByte.Size = New System.Drawing.Size(80, 25)
        Me.T_EntropyCrop_ThresholdByte.TabIndex = 5
        Me.T_EntropyCrop_ThresholdByte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.T_EntropyCrop_ThresholdByte.ToolTipButton = ""
        Me.T_EntropyCrop_ThresholdByte.ToolTipTextbox = "Left"
        Me.T_EntropyCrop_ThresholdByte.UnFilledButtonImage = CType(resources.GetObject("T_EntropyCrop_ThresholdByte.UnFilledButtonImage"), System.Drawing.Image)
        Me.T_EntropyCrop_ThresholdByte.UseSystemPasswordChar = False
        Me.T_EntropyCrop_ThresholdByte.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_EntropyCrop_ThresholdByte.WaterMarkText = "ThresholdByte"
        '
        'ExpandCollapsePanel12
        '
        Me.ExpandCollapsePanel12.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel12.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ExpandCollapsePanel12.Controls.Add(Me.CBox_Filter)
        Me.ExpandCollapsePanel12.Expanded = False
        Me.ExpandCollapsePanel12.ExpandedSize = New System.Drawing.Size(188, 70)
        Me.ExpandCollapsePanel12.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel12.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel12.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel12.HeaderHasBackColor = True
        Me.ExpandCollapsePanel12.HeaderHotIcon = Nothing
        Me.ExpandCollapsePanel12.HeaderIcon = Nothing
        Me.ExpandCollapsePanel12.HeaderText = "Filter"
        Me.ExpandCollapsePanel12.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel12.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel12.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel12.IconExpand = CType(resources.GetObject("ExpandCollapsePanel12.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel12.Location = New System.Drawing.Point(3, 344)
        Me.ExpandCollapsePanel12.Name = "ExpandCollapsePanel12"
        Me.ExpandCollapsePanel12.RoundCornerRadius = 9
        Me.ExpandCollapsePanel12.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.ExpandCollapsePanel12.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ExpandCollapsePanel12.Size = New System.Drawing.Size(188, 25)
        Me.ExpandCollapsePanel12.TabIndex = 11
        '
        'CBox_Filter
        '
        Me.CBox_Filter.BackColor = System.Drawing.Color.Transparent
        Me.CBox_Filter.BaseColour = System.Drawing.Color.White
        Me.CBox_Filter.BorderColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBox_Filter.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CBox_Filter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBox_Filter.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.CBox_Filter.FontColour = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.CBox_Filter.FormattingEnabled = True
        Me.CBox_Filter.Items.AddRange(New Object() {"BlackWhite", "Comic", "Gotham", "GreyScale", "HiSatch", "Invert", "Lomograph", "LoSatch", "Polaroid", "Sepia"})
        Me.CBox_Filter.LineColour = System.Drawing.Color.White
        Me.CBox_Filter.Location = New System.Drawing.Point(13, 33)
        Me.CBox_Filter.Name = "CBox_Filter"
        Me.CBox_Filter.Size = New System.Drawing.Size(162, 26)
        Me.CBox_Filter.SqaureColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBox_Filter.SqaureHoverColour = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.CBox_Filter.StartIndex = 0
        Me.CBox_Filter.TabIndex = 123
        '
        'ExpandCollapsePanel13
        '
        Me.ExpandCollapsePanel13.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel13.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ExpandCollapsePanel13.Controls.Add(Me.CB_Flip_Both)
        Me.ExpandCollapsePanel13.Controls.Add(Me.CB_Flip_Vertically)
        Me.ExpandCollapsePanel13.Expanded = False
        Me.ExpandCollapsePanel13.ExpandedSize = New System.Drawing.Size(188, 82)
        Me.ExpandCollapsePanel13.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel13.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel13.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel13.HeaderHasBackColor = True
        Me.ExpandCollapsePanel13.HeaderHotIcon = Nothing
        Me.ExpandCollapsePanel13.HeaderIcon = Nothing
        Me.ExpandCollapsePanel13.HeaderText = "Flip"
        Me.ExpandCollapsePanel13.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel13.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel13.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel13.IconExpand = CType(resources.GetObject("ExpandCollapsePanel13.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel13.Location = New System.Drawing.Point(3, 375)
        Me.ExpandCollapsePanel13.Name = "ExpandCollapsePanel13"
        Me.ExpandCollapsePanel13.RoundCornerRadius = 9
        Me.ExpandCollapsePanel13.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.ExpandCollapsePanel13.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ExpandCollapsePanel13.Size = New System.Drawing.Size(188, 25)
        Me.ExpandCollapsePanel13.TabIndex = 12
        '
        'CB_Flip_Both
        '
        Me.CB_Flip_Both.CheckboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CB_Flip_Both.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.CB_Flip_Both.Checked = False
        Me.CB_Flip_Both.CheckImage = resources.GetString("CB_Flip_Both.CheckImage")
        Me.CB_Flip_Both.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CB_Flip_Both.EnabledCalc = True
        Me.CB_Flip_Both.Location = New System.Drawing.Point(68, 56)
        Me.CB_Flip_Both.Name = "CB_Flip_Both"
        Me.CB_Flip_Both.Size = New System.Drawing.Size(109, 18)
        Me.CB_Flip_Both.TabIndex = 120
        Me.CB_Flip_Both.Text = "Both"
        Me.CB_Flip_Both.TextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.CB_Flip_Both.unEnabledCheckboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CB_Flip_Both.unEnabledCheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.CB_Flip_Both.unEnabledCheckImage = resources.GetString("CB_Flip_Both.unEnabledCheckImage")
        Me.CB_Flip_Both.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(215, Byte), Integer))
        '
        'CB_Flip_Vertically
        '
        Me.CB_Flip_Vertically.CheckboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CB_Flip_Vertically.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.CB_Flip_Vertically.Checked = False
        Me.CB_Flip_Vertically.CheckImage = resources.GetString("CB_Flip_Vertically.CheckImage")
        Me.CB_Flip_Vertically.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CB_Flip_Vertically.EnabledCalc = True
        Me.CB_Flip_Vertically.Location = New System.Drawing.Point(68, 32)
        Me.CB_Flip_Vertically.Name = "CB_Flip_Vertically"
        Me.CB_Flip_Vertically.Size = New System.Drawing.Size(109, 18)
        Me.CB_Flip_Vertically.TabIndex = 119
        Me.CB_Flip_Vertically.Text = "Vertically"
        Me.CB_Flip_Vertically.TextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.CB_Flip_Vertically.unEnabledCheckboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CB_Flip_Vertically.unEnabledCheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.CB_Flip_Vertically.unEnabledCheckImage = resources.GetString("CB_Flip_Vertically.unEnabledCheckImage")
        Me.CB_Flip_Vertically.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(215, Byte), Integer))
        '
        'ExpandCollapsePanel14
        '
        Me.ExpandCollapsePanel14.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel14.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel14.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ExpandCollapsePanel14.Controls.Add(Me.Label15)
        Me.ExpandCollapsePanel14.Controls.Add(Me.T_Gamma_Value)
        Me.ExpandCollapsePanel14.Expanded = False
        Me.ExpandCollapsePanel14.ExpandedSize = New System.Drawing.Size(188, 66)
        Me.ExpandCollapsePanel14.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel14.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel14.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel14.HeaderHasBackColor = True
        Me.ExpandCollapsePanel14.HeaderHotIcon = Nothing
        Me.ExpandCollapsePanel14.HeaderIcon = Nothing
        Me.ExpandCollapsePanel14.HeaderText = "Gamma"
        Me.ExpandCollapsePanel14.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel14.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel14.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel14.IconExpand = CType(resources.GetObject("ExpandCollapsePanel14.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel14.Location = New System.Drawing.Point(3, 406)
        Me.ExpandCollapsePanel14.Name = "ExpandCollapsePanel14"
        Me.ExpandCollapsePanel14.RoundCornerRadius = 9
        Me.ExpandCollapsePanel14.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.ExpandCollapsePanel14.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ExpandCollapsePanel14.Size = New System.Drawing.Size(188, 25)
        Me.ExpandCollapsePanel14.TabIndex = 13
        Me.ExpandCollapsePanel14.Text = "ExpandCollapsePanel14"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(10, 38)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(37, 13)
        Me.Label15.TabIndex = 107
        Me.Label15.Text = "Value:"
        '
        'T_Gamma_Value
        '
        Me.T_Gamma_Value.AutoCompleteCustomSource = Nothing
        Me.T_Gamma_Value.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Gamma_Value.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Gamma_Value.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_Gamma_Value.ButtonBorderSize = 1
        Me.T_Gamma_Value.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        Me.T_Gamma_Value.ButtonMouseOverBackColor = System.Drawing.Color.Red
        Me.T_Gamma_Value.ButtonVisible = False
        Me.T_Gamma_Value.FilledButtonImage = CType(resources.GetObject("T_Gamma_Value.FilledButtonImage"), System.Drawing.Image)
        Me.T_Gamma_Value.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Gamma_Value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Gamma_Value.HoverButtonImage = CType(resources.GetObject("T_Gamma_Value.HoverButtonImage"), System.Drawing.Image)
        Me.T_Gamma_Value.Location = New System.Drawing.Point(68, 33)
        Me.T_Gamma_Value.MaxLength = 32767
        Me.T_Gamma_Value.MultiLine = False
        Me.T_Gamma_Value.Name = "T_Gamma_Value"
        Me.T_Gamma_Value.ReadOnly = False
        Me.T_Gamma_Value.Size = New System.Drawing.Size(111, 25)
        Me.T_Gamma_Value.TabIndex = 106
        Me.T_Gamma_Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.T_Gamma_Value.ToolTipButton = ""
        Me.T_Gamma_Value.ToolTipTextbox = "Left"
        Me.T_Gamma_Value.UnFilledButtonImage = CType(resources.GetObject("T_Gamma_Value.UnFilledButtonImage"), System.Drawing.Image)
        Me.T_Gamma_Value.UseSystemPasswordChar = False
        Me.T_Gamma_Value.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Gamma_Value.WaterMarkText = "Value"
        '
        'ExpandCollapsePanel15
        '
        Me.ExpandCollapsePanel15.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel15.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel15.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ExpandCollapsePanel15.Controls.Add(Me.Label16)
        Me.ExpandCollapsePanel15.Controls.Add(Me.Label17)
        Me.ExpandCollapsePanel15.Controls.Add(Me.Label18)
        Me.ExpandCollapsePanel15.Controls.Add(Me.T_GaussianSharpen_Threshold)
        Me.ExpandCollapsePanel15.Controls.Add(Me.T_GaussianSharpen_Size)
        Me.ExpandCollapsePanel15.Controls.Add(Me.T_GaussianSharpen_Sigma)
        Me.ExpandCollapsePanel15.Expanded = False
        Me.ExpandCollapsePanel15.ExpandedSize = New System.Drawing.Size(188, 129)
        Me.ExpandCollapsePanel15.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel15.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel15.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel15.HeaderHasBackColor = True
        Me.ExpandCollapsePanel15.HeaderHotIcon = Nothing
        Me.ExpandCollapsePanel15.HeaderIcon = Nothing
        Me.ExpandCollapsePanel15.HeaderText = "GaussianSharpen"
        Me.ExpandCollapsePanel15.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel15.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel15.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel15.IconExpand = CType(resources.GetObject("ExpandCollapsePanel15.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel15.Location = New System.Drawing.Point(3, 437)
        Me.ExpandCollapsePanel15.Name = "ExpandCollapsePanel15"
        Me.ExpandCollapsePanel15.RoundCornerRadius = 9
        Me.ExpandCollapsePanel15.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.ExpandCollapsePanel15.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ExpandCollapsePanel15.Size = New System.Drawing.Size(188, 25)
        Me.ExpandCollapsePanel15.TabIndex = 14
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(9, 98)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 13)
        Me.Label16.TabIndex = 135
        Me.Label16.Text = "Threshold:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(9, 67)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(30, 13)
        Me.Label17.TabIndex = 134
        Me.Label17.Text = "Size:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(9, 38)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(39, 13)
        Me.Label18.TabIndex = 133
        Me.Label18.Text = "Sigma:"
    End Sub
End Class
