Partial Class _ImageManipulation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(_ImageManipulation))
        '
        'P_Format
        '
        Me.P_Format.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.P_Format.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.P_Format.Size = New System.Drawing.Size(188, 25)
        Me.P_Format.TabIndex = 0
        Me.P_Format.Text = "ExpandCollapsePanel1"
        '
        'CBox_Formats
        '
        Me.CBox_Formats.BackColor = System.Drawing.Color.Transparent
        Me.CBox_Formats.BaseColour = System.Drawing.Color.White
        Me.CBox_Formats.BorderColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBox_Formats.Cursor = System.Windows.Forms.Cursors.Hand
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
        Me.P_Resize.Location = New System.Drawing.Point(3, 34)
        Me.P_Resize.Name = "P_Resize"
        Me.P_Resize.RoundCornerRadius = 9
        Me.P_Resize.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.P_Resize.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.P_Resize.Size = New System.Drawing.Size(188, 25)
        Me.P_Resize.TabIndex = 1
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
        'P_Watermark
        '
        Me.P_Watermark.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_Watermark.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_Watermark.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_Watermark.Controls.Add(Me.T_Watermark_Texture)
        Me.P_Watermark.Controls.Add(Me.Label8)
        Me.P_Watermark.Controls.Add(Me.T_Watermark_Opacity)
        Me.P_Watermark.Controls.Add(Me.CBox_Watermark_FontStyle)
        Me.P_Watermark.Controls.Add(Me.Label7)
        Me.P_Watermark.Controls.Add(Me.CB_Watermark_Vertical)
        Me.P_Watermark.Controls.Add(Me.CB_Watermark_RightToLeft)
        Me.P_Watermark.Controls.Add(Me.CB_Watermark_DropShadow)
        Me.P_Watermark.Controls.Add(Me.T_Watermark_Y)
        Me.P_Watermark.Controls.Add(Me.T_Watermark_X)
        Me.P_Watermark.Controls.Add(Me.T_Watermark_FontColor)
        Me.P_Watermark.Controls.Add(Me.Label6)
        Me.P_Watermark.Controls.Add(Me.T_Watermark_FontSize)
        Me.P_Watermark.Controls.Add(Me.CBox_Watermark_FontFamily)
        Me.P_Watermark.Controls.Add(Me.Label5)
        Me.P_Watermark.Expanded = False
        Me.P_Watermark.ExpandedSize = New System.Drawing.Size(188, 377)
        Me.P_Watermark.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_Watermark.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_Watermark.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_Watermark.HeaderHasBackColor = True
        Me.P_Watermark.HeaderHotIcon = Nothing
        Me.P_Watermark.HeaderIcon = Nothing
        Me.P_Watermark.HeaderText = "Watermark"
        Me.P_Watermark.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_Watermark.IconCollapse = CType(resources.GetObject("P_Watermark.IconCollapse"), System.Drawing.Image)
        Me.P_Watermark.IconExpand = CType(resources.GetObject("P_Watermark.IconExpand"), System.Drawing.Image)
        Me.P_Watermark.Location = New System.Drawing.Point(3, 65)
        Me.P_Watermark.Name = "P_Watermark"
        Me.P_Watermark.RoundCornerRadius = 9
        Me.P_Watermark.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.P_Watermark.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.P_Watermark.Size = New System.Drawing.Size(188, 25)
        Me.P_Watermark.TabIndex = 2
        '
        'T_Watermark_Texture
        '
        Me.T_Watermark_Texture.AutoCompleteCustomSource = Nothing
        Me.T_Watermark_Texture.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Watermark_Texture.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Watermark_Texture.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_Watermark_Texture.ButtonBorderSize = 1
        Me.T_Watermark_Texture.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        Me.T_Watermark_Texture.ButtonMouseOverBackColor = System.Drawing.Color.Red
        Me.T_Watermark_Texture.ButtonVisible = False
        Me.T_Watermark_Texture.FilledButtonImage = CType(resources.GetObject("T_Watermark_Texture.FilledButtonImage"), System.Drawing.Image)
        Me.T_Watermark_Texture.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Watermark_Texture.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Watermark_Texture.HoverButtonImage = CType(resources.GetObject("T_Watermark_Texture.HoverButtonImage"), System.Drawing.Image)
        Me.T_Watermark_Texture.Location = New System.Drawing.Point(9, 309)
        Me.T_Watermark_Texture.MaxLength = 32767
        Me.T_Watermark_Texture.MultiLine = True
        Me.T_Watermark_Texture.Name = "T_Watermark_Texture"
        Me.T_Watermark_Texture.ReadOnly = False
        Me.T_Watermark_Texture.Size = New System.Drawing.Size(166, 58)
        Me.T_Watermark_Texture.TabIndex = 124
        Me.T_Watermark_Texture.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.T_Watermark_Texture.ToolTipButton = ""
        Me.T_Watermark_Texture.ToolTipTextbox = ""
        Me.T_Watermark_Texture.UnFilledButtonImage = CType(resources.GetObject("T_Watermark_Texture.UnFilledButtonImage"), System.Drawing.Image)
        Me.T_Watermark_Texture.UseSystemPasswordChar = False
        Me.T_Watermark_Texture.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Watermark_Texture.WaterMarkText = "Texture"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(6, 273)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 13)
        Me.Label8.TabIndex = 123
        Me.Label8.Text = "Opacity:"
        '
        'T_Watermark_Opacity
        '
        Me.T_Watermark_Opacity.BallBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.T_Watermark_Opacity.BallDownColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Watermark_Opacity.BallUpColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Watermark_Opacity.BarColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.T_Watermark_Opacity.FilledTrackColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Watermark_Opacity.FilledTrackLineColor = System.Drawing.Color.Black
        Me.T_Watermark_Opacity.JumpToMouse = True
        Me.T_Watermark_Opacity.Location = New System.Drawing.Point(68, 263)
        Me.T_Watermark_Opacity.Maximum = 10
        Me.T_Watermark_Opacity.Minimum = 0
        Me.T_Watermark_Opacity.MinimumSize = New System.Drawing.Size(37, 22)
        Me.T_Watermark_Opacity.Name = "T_Watermark_Opacity"
        Me.T_Watermark_Opacity.ShowFilledTrackLine = False
        Me.T_Watermark_Opacity.Size = New System.Drawing.Size(109, 40)
        Me.T_Watermark_Opacity.TabIndex = 122
        Me.T_Watermark_Opacity.Value = 0
        Me.T_Watermark_Opacity.ValueColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.T_Watermark_Opacity.ValueDivison = RenneLin.TrackBar.FlatTrackBar.ValueDivisor.One
        Me.T_Watermark_Opacity.ValueShowString = True
        Me.T_Watermark_Opacity.ValueToSet = 0!
        '
        'CBox_Watermark_FontStyle
        '
        Me.CBox_Watermark_FontStyle.BackColor = System.Drawing.Color.Transparent
        Me.CBox_Watermark_FontStyle.BaseColour = System.Drawing.Color.White
        Me.CBox_Watermark_FontStyle.BorderColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBox_Watermark_FontStyle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBox_Watermark_FontStyle.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CBox_Watermark_FontStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBox_Watermark_FontStyle.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.CBox_Watermark_FontStyle.FontColour = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.CBox_Watermark_FontStyle.FormattingEnabled = True
        Me.CBox_Watermark_FontStyle.LineColour = System.Drawing.Color.White
        Me.CBox_Watermark_FontStyle.Location = New System.Drawing.Point(68, 231)
        Me.CBox_Watermark_FontStyle.Name = "CBox_Watermark_FontStyle"
        Me.CBox_Watermark_FontStyle.Size = New System.Drawing.Size(107, 26)
        Me.CBox_Watermark_FontStyle.SqaureColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBox_Watermark_FontStyle.SqaureHoverColour = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.CBox_Watermark_FontStyle.StartIndex = 0
        Me.CBox_Watermark_FontStyle.TabIndex = 121
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(6, 238)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 13)
        Me.Label7.TabIndex = 120
        Me.Label7.Text = "FontStyle:"
        '
        'CB_Watermark_Vertical
        '
        Me.CB_Watermark_Vertical.CheckboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CB_Watermark_Vertical.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.CB_Watermark_Vertical.Checked = False
        Me.CB_Watermark_Vertical.CheckImage = resources.GetString("CB_Watermark_Vertical.CheckImage")
        Me.CB_Watermark_Vertical.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CB_Watermark_Vertical.EnabledCalc = True
        Me.CB_Watermark_Vertical.Location = New System.Drawing.Point(68, 207)
        Me.CB_Watermark_Vertical.Name = "CB_Watermark_Vertical"
        Me.CB_Watermark_Vertical.Size = New System.Drawing.Size(109, 18)
        Me.CB_Watermark_Vertical.TabIndex = 119
        Me.CB_Watermark_Vertical.Text = "Vertical"
        Me.CB_Watermark_Vertical.TextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.CB_Watermark_Vertical.unEnabledCheckboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CB_Watermark_Vertical.unEnabledCheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.CB_Watermark_Vertical.unEnabledCheckImage = resources.GetString("CB_Watermark_Vertical.unEnabledCheckImage")
        Me.CB_Watermark_Vertical.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(215, Byte), Integer))
        '
        'CB_Watermark_RightToLeft
        '
        Me.CB_Watermark_RightToLeft.CheckboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CB_Watermark_RightToLeft.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.CB_Watermark_RightToLeft.Checked = False
        Me.CB_Watermark_RightToLeft.CheckImage = resources.GetString("CB_Watermark_RightToLeft.CheckImage")
        Me.CB_Watermark_RightToLeft.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CB_Watermark_RightToLeft.EnabledCalc = True
        Me.CB_Watermark_RightToLeft.Location = New System.Drawing.Point(68, 183)
        Me.CB_Watermark_RightToLeft.Name = "CB_Watermark_RightToLeft"
        Me.CB_Watermark_RightToLeft.Size = New System.Drawing.Size(109, 18)
        Me.CB_Watermark_RightToLeft.TabIndex = 118
        Me.CB_Watermark_RightToLeft.Text = "RightToLeft"
        Me.CB_Watermark_RightToLeft.TextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.CB_Watermark_RightToLeft.unEnabledCheckboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CB_Watermark_RightToLeft.unEnabledCheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.CB_Watermark_RightToLeft.unEnabledCheckImage = resources.GetString("CB_Watermark_RightToLeft.unEnabledCheckImage")
        Me.CB_Watermark_RightToLeft.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(215, Byte), Integer))
        '
        'CB_Watermark_DropShadow
        '
        Me.CB_Watermark_DropShadow.CheckboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CB_Watermark_DropShadow.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.CB_Watermark_DropShadow.Checked = False
        Me.CB_Watermark_DropShadow.CheckImage = resources.GetString("CB_Watermark_DropShadow.CheckImage")
        Me.CB_Watermark_DropShadow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CB_Watermark_DropShadow.EnabledCalc = True
        Me.CB_Watermark_DropShadow.Location = New System.Drawing.Point(68, 159)
        Me.CB_Watermark_DropShadow.Name = "CB_Watermark_DropShadow"
        Me.CB_Watermark_DropShadow.Size = New System.Drawing.Size(109, 18)
        Me.CB_Watermark_DropShadow.TabIndex = 117
        Me.CB_Watermark_DropShadow.Text = "DropShadow"
        Me.CB_Watermark_DropShadow.TextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.CB_Watermark_DropShadow.unEnabledCheckboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CB_Watermark_DropShadow.unEnabledCheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.CB_Watermark_DropShadow.unEnabledCheckImage = resources.GetString("CB_Watermark_DropShadow.unEnabledCheckImage")
        Me.CB_Watermark_DropShadow.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(215, Byte), Integer))
        '
        'T_Watermark_Y
        '
        Me.T_Watermark_Y.EnabledCalc = True
        Me.T_Watermark_Y.FocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.T_Watermark_Y.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Watermark_Y.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Watermark_Y.Location = New System.Drawing.Point(127, 128)
        Me.T_Watermark_Y.MaxLength = 32767
        Me.T_Watermark_Y.MultiLine = False
        Me.T_Watermark_Y.Name = "T_Watermark_Y"
        Me.T_Watermark_Y.ReadOnly = False
        Me.T_Watermark_Y.Size = New System.Drawing.Size(50, 25)
        Me.T_Watermark_Y.TabIndex = 116
        Me.T_Watermark_Y.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.T_Watermark_Y.ToolTipTextbox = ""
        Me.T_Watermark_Y.unEnabledBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.T_Watermark_Y.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.T_Watermark_Y.unFocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.T_Watermark_Y.UseSystemPasswordChar = False
        Me.T_Watermark_Y.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Watermark_Y.WaterMarkText = "Y"
        '
        'T_Watermark_X
        '
        Me.T_Watermark_X.EnabledCalc = True
        Me.T_Watermark_X.FocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.T_Watermark_X.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Watermark_X.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Watermark_X.Location = New System.Drawing.Point(68, 128)
        Me.T_Watermark_X.MaxLength = 32767
        Me.T_Watermark_X.MultiLine = False
        Me.T_Watermark_X.Name = "T_Watermark_X"
        Me.T_Watermark_X.ReadOnly = False
        Me.T_Watermark_X.Size = New System.Drawing.Size(50, 25)
        Me.T_Watermark_X.TabIndex = 115
        Me.T_Watermark_X.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.T_Watermark_X.ToolTipTextbox = ""
        Me.T_Watermark_X.unEnabledBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.T_Watermark_X.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.T_Watermark_X.unFocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.T_Watermark_X.UseSystemPasswordChar = False
        Me.T_Watermark_X.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Watermark_X.WaterMarkText = "X"
        '
        'T_Watermark_FontColor
        '
        Me.T_Watermark_FontColor.AutoCompleteCustomSource = Nothing
        Me.T_Watermark_FontColor.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Watermark_FontColor.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Watermark_FontColor.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_Watermark_FontColor.ButtonBorderSize = 0
        Me.T_Watermark_FontColor.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.T_Watermark_FontColor.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Watermark_FontColor.ButtonVisible = True
        Me.T_Watermark_FontColor.FilledButtonImage = My.Resources.Resources.paintpalette_16
        Me.T_Watermark_FontColor.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Watermark_FontColor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Watermark_FontColor.HoverButtonImage = My.Resources.Resources.paintpalette_16
        Me.T_Watermark_FontColor.Location = New System.Drawing.Point(68, 97)
        Me.T_Watermark_FontColor.MaxLength = 32767
        Me.T_Watermark_FontColor.MultiLine = False
        Me.T_Watermark_FontColor.Name = "T_Watermark_FontColor"
        Me.T_Watermark_FontColor.ReadOnly = False
        Me.T_Watermark_FontColor.Size = New System.Drawing.Size(107, 25)
        Me.T_Watermark_FontColor.TabIndex = 114
        Me.T_Watermark_FontColor.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Watermark_FontColor.ToolTipButton = "Set Color"
        Me.T_Watermark_FontColor.ToolTipTextbox = ""
        Me.T_Watermark_FontColor.UnFilledButtonImage = My.Resources.Resources.paintpalette_16
        Me.T_Watermark_FontColor.UseSystemPasswordChar = False
        Me.T_Watermark_FontColor.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Watermark_FontColor.WaterMarkText = "FontColor"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(6, 102)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 113
        Me.Label6.Text = "FontColor:"
        '
        'T_Watermark_FontSize
        '
        Me.T_Watermark_FontSize.EnabledCalc = True
        Me.T_Watermark_FontSize.FocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.T_Watermark_FontSize.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Watermark_FontSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Watermark_FontSize.Location = New System.Drawing.Point(68, 66)
        Me.T_Watermark_FontSize.MaxLength = 32767
        Me.T_Watermark_FontSize.MultiLine = False
        Me.T_Watermark_FontSize.Name = "T_Watermark_FontSize"
        Me.T_Watermark_FontSize.ReadOnly = False
        Me.T_Watermark_FontSize.Size = New System.Drawing.Size(107, 25)
        Me.T_Watermark_FontSize.TabIndex = 112
        Me.T_Watermark_FontSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.T_Watermark_FontSize.ToolTipTextbox = ""
        Me.T_Watermark_FontSize.unEnabledBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.T_Watermark_FontSize.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.T_Watermark_FontSize.unFocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.T_Watermark_FontSize.UseSystemPasswordChar = False
        Me.T_Watermark_FontSize.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Watermark_FontSize.WaterMarkText = "FontSize"
        '
        'CBox_Watermark_FontFamily
        '
        Me.CBox_Watermark_FontFamily.BackColor = System.Drawing.Color.Transparent
        Me.CBox_Watermark_FontFamily.BaseColour = System.Drawing.Color.White
        Me.CBox_Watermark_FontFamily.BorderColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBox_Watermark_FontFamily.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CBox_Watermark_FontFamily.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CBox_Watermark_FontFamily.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBox_Watermark_FontFamily.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.CBox_Watermark_FontFamily.FontColour = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.CBox_Watermark_FontFamily.FormattingEnabled = True
        Me.CBox_Watermark_FontFamily.LineColour = System.Drawing.Color.White
        Me.CBox_Watermark_FontFamily.Location = New System.Drawing.Point(68, 34)
        Me.CBox_Watermark_FontFamily.Name = "CBox_Watermark_FontFamily"
        Me.CBox_Watermark_FontFamily.Size = New System.Drawing.Size(107, 26)
        Me.CBox_Watermark_FontFamily.SqaureColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBox_Watermark_FontFamily.SqaureHoverColour = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.CBox_Watermark_FontFamily.StartIndex = 0
        Me.CBox_Watermark_FontFamily.TabIndex = 111
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(6, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 110
        Me.Label5.Text = "FontFamily:"
        '
        'ExpandCollapsePanel4
        '
        Me.ExpandCollapsePanel4.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel4.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ExpandCollapsePanel4.Controls.Add(Me.Label2)
        Me.ExpandCollapsePanel4.Controls.Add(Me.Label1)
        Me.ExpandCollapsePanel4.Controls.Add(Me.Label9)
        Me.ExpandCollapsePanel4.Controls.Add(Me.T_ReplaceColor_Fuzziness)
        Me.ExpandCollapsePanel4.Controls.Add(Me.T_ReplaceColor_NewColorRGB)
        Me.ExpandCollapsePanel4.Controls.Add(Me.T_ReplaceColor_OldColorRGB)
        Me.ExpandCollapsePanel4.Expanded = False
        Me.ExpandCollapsePanel4.ExpandedSize = New System.Drawing.Size(188, 144)
        Me.ExpandCollapsePanel4.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel4.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel4.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel4.HeaderHasBackColor = True
        Me.ExpandCollapsePanel4.HeaderHotIcon = Nothing
        Me.ExpandCollapsePanel4.HeaderIcon = Nothing
        Me.ExpandCollapsePanel4.HeaderText = "ReplaceColor"
        Me.ExpandCollapsePanel4.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel4.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel4.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel4.IconExpand = CType(resources.GetObject("ExpandCollapsePanel4.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel4.Location = New System.Drawing.Point(3, 96)
        Me.ExpandCollapsePanel4.Name = "ExpandCollapsePanel4"
        Me.ExpandCollapsePanel4.RoundCornerRadius = 9
        Me.ExpandCollapsePanel4.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.ExpandCollapsePanel4.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ExpandCollapsePanel4.Size = New System.Drawing.Size(188, 25)
        Me.ExpandCollapsePanel4.TabIndex = 3
        Me.ExpandCollapsePanel4.Text = "ExpandCollapsePanel4"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(6, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "New Color:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(7, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "Old Color:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(6, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 124
        Me.Label9.Text = "Fuzziness:"
        '
        'T_ReplaceColor_Fuzziness
        '
        Me.T_ReplaceColor_Fuzziness.BallBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.T_ReplaceColor_Fuzziness.BallDownColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_ReplaceColor_Fuzziness.BallUpColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_ReplaceColor_Fuzziness.BarColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.T_ReplaceColor_Fuzziness.FilledTrackColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_ReplaceColor_Fuzziness.FilledTrackLineColor = System.Drawing.Color.Black
        Me.T_ReplaceColor_Fuzziness.JumpToMouse = True
        Me.T_ReplaceColor_Fuzziness.Location = New System.Drawing.Point(70, 101)
        Me.T_ReplaceColor_Fuzziness.Maximum = 10
        Me.T_ReplaceColor_Fuzziness.Minimum = 0
        Me.T_ReplaceColor_Fuzziness.MinimumSize = New System.Drawing.Size(37, 22)
        Me.T_ReplaceColor_Fuzziness.Name = "T_ReplaceColor_Fuzziness"
        Me.T_ReplaceColor_Fuzziness.ShowFilledTrackLine = False
        Me.T_ReplaceColor_Fuzziness.Size = New System.Drawing.Size(109, 40)
        Me.T_ReplaceColor_Fuzziness.TabIndex = 123
        Me.T_ReplaceColor_Fuzziness.Value = 0
        Me.T_ReplaceColor_Fuzziness.ValueColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.T_ReplaceColor_Fuzziness.ValueDivison = RenneLin.TrackBar.FlatTrackBar.ValueDivisor.One
        Me.T_ReplaceColor_Fuzziness.ValueShowString = True
        Me.T_ReplaceColor_Fuzziness.ValueToSet = 0!
        '
        'T_ReplaceColor_NewColorRGB
        '
        Me.T_ReplaceColor_NewColorRGB.AutoCompleteCustomSource = Nothing
        Me.T_ReplaceColor_NewColorRGB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_ReplaceColor_NewColorRGB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_ReplaceColor_NewColorRGB.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_ReplaceColor_NewColorRGB.ButtonBorderSize = 0
        Me.T_ReplaceColor_NewColorRGB.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.T_ReplaceColor_NewColorRGB.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_ReplaceColor_NewColorRGB.ButtonVisible = True
        Me.T_ReplaceColor_NewColorRGB.FilledButtonImage = My.Resources.Resources.paintpalette_16
        Me.T_ReplaceColor_NewColorRGB.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_ReplaceColor_NewColorRGB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_ReplaceColor_NewColorRGB.HoverButtonImage = My.Resources.Resources.paintpalette_16
        Me.T_ReplaceColor_NewColorRGB.Location = New System.Drawing.Point(70, 71)
        Me.T_ReplaceColor_NewColorRGB.MaxLength = 32767
        Me.T_ReplaceColor_NewColorRGB.MultiLine = False
        Me.T_ReplaceColor_NewColorRGB.Name = "T_ReplaceColor_NewColorRGB"
        Me.T_ReplaceColor_NewColorRGB.ReadOnly = False
        Me.T_ReplaceColor_NewColorRGB.Size = New System.Drawing.Size(107, 25)
        Me.T_ReplaceColor_NewColorRGB.TabIndex = 116
        Me.T_ReplaceColor_NewColorRGB.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_ReplaceColor_NewColorRGB.ToolTipButton = "Set Color"
        Me.T_ReplaceColor_NewColorRGB.ToolTipTextbox = ""
        Me.T_ReplaceColor_NewColorRGB.UnFilledButtonImage = My.Resources.Resources.paintpalette_16
        Me.T_ReplaceColor_NewColorRGB.UseSystemPasswordChar = False
        Me.T_ReplaceColor_NewColorRGB.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_ReplaceColor_NewColorRGB.WaterMarkText = "NewColor"
        '
        'T_ReplaceColor_OldColorRGB
        '
        Me.T_ReplaceColor_OldColorRGB.AutoCompleteCustomSource = Nothing
        Me.T_ReplaceColor_OldColorRGB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_ReplaceColor_OldColorRGB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_ReplaceColor_OldColorRGB.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_ReplaceColor_OldColorRGB.ButtonBorderSize = 0
        Me.T_ReplaceColor_OldColorRGB.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.T_ReplaceColor_OldColorRGB.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_ReplaceColor_OldColorRGB.ButtonVisible = True
        Me.T_ReplaceColor_OldColorRGB.FilledButtonImage = My.Resources.Resources.paintpalette_16
        Me.T_ReplaceColor_OldColorRGB.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_ReplaceColor_OldColorRGB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_ReplaceColor_OldColorRGB.HoverButtonImage = My.Resources.Resources.paintpalette_16
        Me.T_ReplaceColor_OldColorRGB.Location = New System.Drawing.Point(70, 40)
        Me.T_ReplaceColor_OldColorRGB.MaxLength = 32767
        Me.T_ReplaceColor_OldColorRGB.MultiLine = False
        Me.T_ReplaceColor_OldColorRGB.Name = "T_ReplaceColor_OldColorRGB"
        Me.T_ReplaceColor_OldColorRGB.ReadOnly = False
        Me.T_ReplaceColor_OldColorRGB.Size = New System.Drawing.Size(107, 25)
        Me.T_ReplaceColor_OldColorRGB.TabIndex = 115
        Me.T_ReplaceColor_OldColorRGB.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_ReplaceColor_OldColorRGB.ToolTipButton = "Set Color"
        Me.T_ReplaceColor_OldColorRGB.ToolTipTextbox = ""
        Me.T_ReplaceColor_OldColorRGB.UnFilledButtonImage = My.Resources.Resources.paintpalette_16
        Me.T_ReplaceColor_OldColorRGB.UseSystemPasswordChar = False
        Me.T_ReplaceColor_OldColorRGB.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_ReplaceColor_OldColorRGB.WaterMarkText = "OldColor"
        '
        'ExpandCollapsePanel5
        '
        Me.ExpandCollapsePanel5.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel5.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ExpandCollapsePanel5.Controls.Add(Me.Label3)
        Me.ExpandCollapsePanel5.Controls.Add(Me.T_Contrast_Percentage)
        Me.ExpandCollapsePanel5.Expanded = False
        Me.ExpandCollapsePanel5.ExpandedSize = New System.Drawing.Size(188, 85)
        Me.ExpandCollapsePanel5.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel5.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel5.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel5.HeaderHasBackColor = True
        Me.ExpandCollapsePanel5.HeaderHotIcon = Nothing
        Me.ExpandCollapsePanel5.HeaderIcon = Nothing
        Me.ExpandCollapsePanel5.HeaderText = "Contrast"
        Me.ExpandCollapsePanel5.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel5.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel5.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel5.IconExpand = CType(resources.GetObject("ExpandCollapsePanel5.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel5.Location = New System.Drawing.Point(3, 127)
        Me.ExpandCollapsePanel5.Name = "ExpandCollapsePanel5"
        Me.ExpandCollapsePanel5.RoundCornerRadius = 9
        Me.ExpandCollapsePanel5.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.ExpandCollapsePanel5.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ExpandCollapsePanel5.Size = New System.Drawing.Size(188, 25)
        Me.ExpandCollapsePanel5.TabIndex = 4
        Me.ExpandCollapsePanel5.Text = "ExpandCollapsePanel5"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(8, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 126
        Me.Label3.Text = "Percentage:"
        '
        'T_Contrast_Percentage
        '
        Me.T_Contrast_Percentage.BallBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.T_Contrast_Percentage.BallDownColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Contrast_Percentage.BallUpColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Contrast_Percentage.BarColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.T_Contrast_Percentage.FilledTrackColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Contrast_Percentage.FilledTrackLineColor = System.Drawing.Color.Black
        Me.T_Contrast_Percentage.JumpToMouse = True
        Me.T_Contrast_Percentage.Location = New System.Drawing.Point(72, 35)
        Me.T_Contrast_Percentage.Maximum = 10
        Me.T_Contrast_Percentage.Minimum = 0
        Me.T_Contrast_Percentage.MinimumSize = New System.Drawing.Size(37, 22)
        Me.T_Contrast_Percentage.Name = "T_Contrast_Percentage"
        Me.T_Contrast_Percentage.ShowFilledTrackLine = False
        Me.T_Contrast_Percentage.Size = New System.Drawing.Size(109, 40)
        Me.T_Contrast_Percentage.TabIndex = 125
        Me.T_Contrast_Percentage.Value = 0
        Me.T_Contrast_Percentage.ValueColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.T_Contrast_Percentage.ValueDivison = RenneLin.TrackBar.FlatTrackBar.ValueDivisor.One
        Me.T_Contrast_Percentage.ValueShowString = True
        Me.T_Contrast_Percentage.ValueToSet = 0!
        '
        'ExpandCollapsePanel6
        '
        Me.ExpandCollapsePanel6.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel6.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ExpandCollapsePanel6.Controls.Add(Me.Label4)
        Me.ExpandCollapsePanel6.Controls.Add(Me.T_Brightness_Percentage)
        Me.ExpandCollapsePanel6.Expanded = False
        Me.ExpandCollapsePanel6.ExpandedSize = New System.Drawing.Size(188, 85)
        Me.ExpandCollapsePanel6.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel6.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel6.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel6.HeaderHasBackColor = True
        Me.ExpandCollapsePanel6.HeaderHotIcon = Nothing
        Me.ExpandCollapsePanel6.HeaderIcon = Nothing
        Me.ExpandCollapsePanel6.HeaderText = "Brightness"
        Me.ExpandCollapsePanel6.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel6.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel6.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel6.IconExpand = CType(resources.GetObject("ExpandCollapsePanel6.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel6.Location = New System.Drawing.Point(3, 158)
        Me.ExpandCollapsePanel6.Name = "ExpandCollapsePanel6"
        Me.ExpandCollapsePanel6.RoundCornerRadius = 9
        Me.ExpandCollapsePanel6.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.ExpandCollapsePanel6.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ExpandCollapsePanel6.Size = New System.Drawing.Size(188, 25)
        Me.ExpandCollapsePanel6.TabIndex = 5
        Me.ExpandCollapsePanel6.Text = "ExpandCollapsePanel6"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(8, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "Percentage:"
        '
        'T_Brightness_Percentage
        '
        Me.T_Brightness_Percentage.BallBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.T_Brightness_Percentage.BallDownColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Brightness_Percentage.BallUpColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Brightness_Percentage.BarColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.T_Brightness_Percentage.FilledTrackColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Brightness_Percentage.FilledTrackLineColor = System.Drawing.Color.Black
        Me.T_Brightness_Percentage.JumpToMouse = True
        Me.T_Brightness_Percentage.Location = New System.Drawing.Point(72, 35)
        Me.T_Brightness_Percentage.Maximum = 10
        Me.T_Brightness_Percentage.Minimum = 0
        Me.T_Brightness_Percentage.MinimumSize = New System.Drawing.Size(37, 22)
        Me.T_Brightness_Percentage.Name = "T_Brightness_Percentage"
        Me.T_Brightness_Percentage.ShowFilledTrackLine = False
        Me.T_Brightness_Percentage.Size = New System.Drawing.Size(109, 40)
        Me.T_Brightness_Percentage.TabIndex = 127
        Me.T_Brightness_Percentage.Value = 0
        Me.T_Brightness_Percentage.ValueColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.T_Brightness_Percentage.ValueDivison = RenneLin.TrackBar.FlatTrackBar.ValueDivisor.One
        Me.T_Brightness_Percentage.ValueShowString = True
        Me.T_Brightness_Percentage.ValueToSet = 0!
        '
        'ExpandCollapsePanel7
        '
        Me.ExpandCollapsePanel7.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel7.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ExpandCollapsePanel7.Controls.Add(Me.T_BackgroundColor_ColorRGB)
        Me.ExpandCollapsePanel7.Expanded = False
        Me.ExpandCollapsePanel7.ExpandedSize = New System.Drawing.Size(188, 69)
        Me.ExpandCollapsePanel7.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel7.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel7.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel7.HeaderHasBackColor = True
        Me.ExpandCollapsePanel7.HeaderHotIcon = Nothing
        Me.ExpandCollapsePanel7.HeaderIcon = Nothing
        Me.ExpandCollapsePanel7.HeaderText = "BackgroundColor"
        Me.ExpandCollapsePanel7.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel7.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel7.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel7.IconExpand = CType(resources.GetObject("ExpandCollapsePanel7.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel7.Location = New System.Drawing.Point(3, 189)
        Me.ExpandCollapsePanel7.Name = "ExpandCollapsePanel7"
        Me.ExpandCollapsePanel7.RoundCornerRadius = 9
        Me.ExpandCollapsePanel7.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.ExpandCollapsePanel7.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ExpandCollapsePanel7.Size = New System.Drawing.Size(188, 25)
        Me.ExpandCollapsePanel7.TabIndex = 6
        '
        'T_BackgroundColor_ColorRGB
        '
        Me.T_BackgroundColor_ColorRGB.AutoCompleteCustomSource = Nothing
        Me.T_BackgroundColor_ColorRGB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_BackgroundColor_ColorRGB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_BackgroundColor_ColorRGB.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_BackgroundColor_ColorRGB.ButtonBorderSize = 0
        Me.T_BackgroundColor_ColorRGB.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.T_BackgroundColor_ColorRGB.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_BackgroundColor_ColorRGB.ButtonVisible = True
        Me.T_BackgroundColor_ColorRGB.FilledButtonImage = My.Resources.Resources.paintpalette_16
    End Sub

End Class
