Partial Class _ImageManipulation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(_ImageManipulation))
        Label23.Size = New System.Drawing.Size(66, 13)
        Label23.TabIndex = 132
        Label23.Text = "Percentage:"
        '
        'T_Quality_Percentage
        '
        T_Quality_Percentage.BallBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(255, Byte), Integer))
        T_Quality_Percentage.BallDownColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        T_Quality_Percentage.BallUpColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        T_Quality_Percentage.BarColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        T_Quality_Percentage.FilledTrackColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        T_Quality_Percentage.FilledTrackLineColor = System.Drawing.Color.Black
        T_Quality_Percentage.JumpToMouse = True
        T_Quality_Percentage.Location = New System.Drawing.Point(72, 32)
        T_Quality_Percentage.Maximum = 100
        T_Quality_Percentage.Minimum = 0
        T_Quality_Percentage.MinimumSize = New System.Drawing.Size(37, 22)
        T_Quality_Percentage.Name = "T_Quality_Percentage"
        T_Quality_Percentage.ShowFilledTrackLine = False
        T_Quality_Percentage.Size = New System.Drawing.Size(109, 40)
        T_Quality_Percentage.TabIndex = 131
        T_Quality_Percentage.Value = 0
        T_Quality_Percentage.ValueColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer))
        T_Quality_Percentage.ValueDivison = RenneLin.TrackBar.FlatTrackBar.ValueDivisor.NONE
        T_Quality_Percentage.ValueShowString = True
        T_Quality_Percentage.ValueToSet = 0!
        '
        'ExpandCollapsePanel3
        '
        ExpandCollapsePanel3.BackgroundGradientColor1 = System.Drawing.Color.Gray
        ExpandCollapsePanel3.BackgroundGradientColor2 = System.Drawing.Color.White
        ExpandCollapsePanel3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        ExpandCollapsePanel3.Controls.Add(Label26)
        ExpandCollapsePanel3.Controls.Add(CBox_Resolution_Unit)
        ExpandCollapsePanel3.Controls.Add(Label25)
        ExpandCollapsePanel3.Controls.Add(T_Resolution_Vertical)
        ExpandCollapsePanel3.Controls.Add(Label24)
        ExpandCollapsePanel3.Controls.Add(T_Resolution_Horizontal)
        ExpandCollapsePanel3.Expanded = False
        ExpandCollapsePanel3.ExpandedSize = New System.Drawing.Size(188, 133)
        ExpandCollapsePanel3.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        ExpandCollapsePanel3.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        ExpandCollapsePanel3.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ExpandCollapsePanel3.HeaderHasBackColor = True
        ExpandCollapsePanel3.HeaderHotIcon = Nothing
        ExpandCollapsePanel3.HeaderIcon = Nothing
        ExpandCollapsePanel3.HeaderText = "Resolution"
        ExpandCollapsePanel3.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        ExpandCollapsePanel3.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel3.IconCollapse"), System.Drawing.Image)
        ExpandCollapsePanel3.IconExpand = CType(resources.GetObject("ExpandCollapsePanel3.IconExpand"), System.Drawing.Image)
        ExpandCollapsePanel3.Location = New System.Drawing.Point(197, 220)
        ExpandCollapsePanel3.Name = "ExpandCollapsePanel3"
        ExpandCollapsePanel3.RoundCornerRadius = 9
        ExpandCollapsePanel3.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.BOTH
        ExpandCollapsePanel3.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        ExpandCollapsePanel3.Size = New System.Drawing.Size(188, 25)
        ExpandCollapsePanel3.TabIndex = 24
        ExpandCollapsePanel3.Text = "ExpandCollapsePanel3"
        '
        'Label26
        '
        Label26.AutoSize = True
        Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Label26.Location = New System.Drawing.Point(9, 101)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(30, 13)
        Label26.TabIndex = 145
        Label26.Text = "Unit:"
        '
        'CBox_Resolution_Unit
        '
        CBox_Resolution_Unit.BackColor = System.Drawing.Color.Transparent
        CBox_Resolution_Unit.BaseColour = System.Drawing.Color.White
        CBox_Resolution_Unit.BorderColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        CBox_Resolution_Unit.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        CBox_Resolution_Unit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CBox_Resolution_Unit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        CBox_Resolution_Unit.FontColour = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        CBox_Resolution_Unit.FormattingEnabled = True
        CBox_Resolution_Unit.LineColour = System.Drawing.Color.White
        CBox_Resolution_Unit.Location = New System.Drawing.Point(72, 97)
        CBox_Resolution_Unit.Name = "CBox_Resolution_Unit"
        CBox_Resolution_Unit.Size = New System.Drawing.Size(107, 26)
        CBox_Resolution_Unit.SqaureColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        CBox_Resolution_Unit.SqaureHoverColour = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        CBox_Resolution_Unit.StartIndex = 0
        CBox_Resolution_Unit.TabIndex = 144
        '
        'Label25
        '
        Label25.AutoSize = True
        Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Label25.Location = New System.Drawing.Point(9, 71)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(46, 13)
        Label25.TabIndex = 143
        Label25.Text = "Vertical:"
        '
        'T_Resolution_Vertical
        '
        T_Resolution_Vertical.AutoCompleteCustomSource = Nothing
        T_Resolution_Vertical.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        T_Resolution_Vertical.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        T_Resolution_Vertical.ButtonBorderColor = System.Drawing.Color.Green
        T_Resolution_Vertical.ButtonBorderSize = 1
        T_Resolution_Vertical.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        T_Resolution_Vertical.ButtonMouseOverBackColor = System.Drawing.Color.Red
        T_Resolution_Vertical.ButtonVisible = False
        T_Resolution_Vertical.FilledButtonImage = CType(resources.GetObject("T_Resolution_Vertical.FilledButtonImage"), System.Drawing.Image)
        T_Resolution_Vertical.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        T_Resolution_Vertical.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        T_Resolution_Vertical.HoverButtonImage = CType(resources.GetObject("T_Resolution_Vertical.HoverButtonImage"), System.Drawing.Image)
        T_Resolution_Vertical.Location = New System.Drawing.Point(72, 65)
        T_Resolution_Vertical.MaxLength = 32767
        T_Resolution_Vertical.MultiLine = False
        T_Resolution_Vertical.Name = "T_Resolution_Vertical"
        T_Resolution_Vertical.ReadOnly = False
        T_Resolution_Vertical.Size = New System.Drawing.Size(107, 25)
        T_Resolution_Vertical.TabIndex = 142
        T_Resolution_Vertical.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        T_Resolution_Vertical.ToolTipButton = ""
        T_Resolution_Vertical.ToolTipTextbox = ""
        T_Resolution_Vertical.UnFilledButtonImage = CType(resources.GetObject("T_Resolution_Vertical.UnFilledButtonImage"), System.Drawing.Image)
        T_Resolution_Vertical.UseSystemPasswordChar = False
        T_Resolution_Vertical.WaterMarkColor = System.Drawing.Color.Gray
        T_Resolution_Vertical.WaterMarkText = "Vertical"
        '
        'Label24
        '
        Label24.AutoSize = True
        Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Label24.Location = New System.Drawing.Point(9, 40)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(59, 13)
        Label24.TabIndex = 141
        Label24.Text = "Horizontal:"
        '
        'T_Resolution_Horizontal
        '
        T_Resolution_Horizontal.AutoCompleteCustomSource = Nothing
        T_Resolution_Horizontal.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        T_Resolution_Horizontal.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        T_Resolution_Horizontal.ButtonBorderColor = System.Drawing.Color.Green
        T_Resolution_Horizontal.ButtonBorderSize = 1
        T_Resolution_Horizontal.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        T_Resolution_Horizontal.ButtonMouseOverBackColor = System.Drawing.Color.Red
        T_Resolution_Horizontal.ButtonVisible = False
        T_Resolution_Horizontal.FilledButtonImage = CType(resources.GetObject("T_Resolution_Horizontal.FilledButtonImage"), System.Drawing.Image)
        T_Resolution_Horizontal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        T_Resolution_Horizontal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        T_Resolution_Horizontal.HoverButtonImage = CType(resources.GetObject("T_Resolution_Horizontal.HoverButtonImage"), System.Drawing.Image)
        T_Resolution_Horizontal.Location = New System.Drawing.Point(72, 34)
        T_Resolution_Horizontal.MaxLength = 32767
        T_Resolution_Horizontal.MultiLine = False
        T_Resolution_Horizontal.Name = "T_Resolution_Horizontal"
        T_Resolution_Horizontal.ReadOnly = False
        T_Resolution_Horizontal.Size = New System.Drawing.Size(107, 25)
        T_Resolution_Horizontal.TabIndex = 140
        T_Resolution_Horizontal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        T_Resolution_Horizontal.ToolTipButton = ""
        T_Resolution_Horizontal.ToolTipTextbox = ""
        T_Resolution_Horizontal.UnFilledButtonImage = CType(resources.GetObject("T_Resolution_Horizontal.UnFilledButtonImage"), System.Drawing.Image)
        T_Resolution_Horizontal.UseSystemPasswordChar = False
        T_Resolution_Horizontal.WaterMarkColor = System.Drawing.Color.Gray
        T_Resolution_Horizontal.WaterMarkText = "Horizontal"
        '
        'ExpandCollapsePanel23
        '
        ExpandCollapsePanel23.BackgroundGradientColor1 = System.Drawing.Color.Gray
        ExpandCollapsePanel23.BackgroundGradientColor2 = System.Drawing.Color.White
        ExpandCollapsePanel23.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        ExpandCollapsePanel23.Controls.Add(Label28)
        ExpandCollapsePanel23.Controls.Add(T_Mask_Opacity)
        ExpandCollapsePanel23.Controls.Add(T_Mask_Y)
        ExpandCollapsePanel23.Controls.Add(T_Mask_X)
        ExpandCollapsePanel23.Controls.Add(T_Mask_Height)
        ExpandCollapsePanel23.Controls.Add(T_Mask_Width)
        ExpandCollapsePanel23.Controls.Add(Label27)
        ExpandCollapsePanel23.Controls.Add(T_Mask_MaskImage)
        ExpandCollapsePanel23.Expanded = False
        ExpandCollapsePanel23.ExpandedSize = New System.Drawing.Size(188, 178)
        ExpandCollapsePanel23.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        ExpandCollapsePanel23.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        ExpandCollapsePanel23.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ExpandCollapsePanel23.HeaderHasBackColor = True
        ExpandCollapsePanel23.HeaderHotIcon = Nothing
        ExpandCollapsePanel23.HeaderIcon = Nothing
        ExpandCollapsePanel23.HeaderText = "Mask"
        ExpandCollapsePanel23.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        ExpandCollapsePanel23.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel23.IconCollapse"), System.Drawing.Image)
        ExpandCollapsePanel23.IconExpand = CType(resources.GetObject("ExpandCollapsePanel23.IconExpand"), System.Drawing.Image)
        ExpandCollapsePanel23.Location = New System.Drawing.Point(197, 251)
        ExpandCollapsePanel23.Name = "ExpandCollapsePanel23"
        ExpandCollapsePanel23.RoundCornerRadius = 9
        ExpandCollapsePanel23.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.BOTH
        ExpandCollapsePanel23.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        ExpandCollapsePanel23.Size = New System.Drawing.Size(188, 25)
        ExpandCollapsePanel23.TabIndex = 25
        ExpandCollapsePanel23.Text = "ExpandCollapsePanel23"
        '
        'Label28
        '
        Label28.AutoSize = True
        Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Label28.Location = New System.Drawing.Point(8, 152)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(48, 13)
        Label28.TabIndex = 134
        Label28.Text = "Opacity:"
        '
        'T_Mask_Opacity
        '
        T_Mask_Opacity.BallBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(255, Byte), Integer))
        T_Mask_Opacity.BallDownColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        T_Mask_Opacity.BallUpColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        T_Mask_Opacity.BarColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        T_Mask_Opacity.FilledTrackColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        T_Mask_Opacity.FilledTrackLineColor = System.Drawing.Color.Black
        T_Mask_Opacity.JumpToMouse = True
        T_Mask_Opacity.Location = New System.Drawing.Point(55, 128)
        T_Mask_Opacity.Maximum = 10
        T_Mask_Opacity.Minimum = 0
        T_Mask_Opacity.MinimumSize = New System.Drawing.Size(37, 22)
        T_Mask_Opacity.Name = "T_Mask_Opacity"
        T_Mask_Opacity.ShowFilledTrackLine = False
        T_Mask_Opacity.Size = New System.Drawing.Size(126, 40)
        T_Mask_Opacity.TabIndex = 133
        T_Mask_Opacity.Value = 0
        T_Mask_Opacity.ValueColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer))
        T_Mask_Opacity.ValueDivison = RenneLin.TrackBar.FlatTrackBar.ValueDivisor.NONE
        T_Mask_Opacity.ValueShowString = True
        T_Mask_Opacity.ValueToSet = 0!
        '
        'T_Mask_Y
        '
        T_Mask_Y.AutoCompleteCustomSource = Nothing
        T_Mask_Y.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        T_Mask_Y.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        T_Mask_Y.ButtonBorderColor = System.Drawing.Color.Green
        T_Mask_Y.ButtonBorderSize = 1
        T_Mask_Y.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        T_Mask_Y.ButtonMouseOverBackColor = System.Drawing.Color.Red
        T_Mask_Y.ButtonVisible = False
        T_Mask_Y.FilledButtonImage = CType(resources.GetObject("T_Mask_Y.FilledButtonImage"), System.Drawing.Image)
        T_Mask_Y.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        T_Mask_Y.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        T_Mask_Y.HoverButtonImage = CType(resources.GetObject("T_Mask_Y.HoverButtonImage"), System.Drawing.Image)
        T_Mask_Y.Location = New System.Drawing.Point(121, 97)
        T_Mask_Y.MaxLength = 32767
        T_Mask_Y.MultiLine = False
        T_Mask_Y.Name = "T_Mask_Y"
        T_Mask_Y.ReadOnly = False
        T_Mask_Y.Size = New System.Drawing.Size(60, 25)
        T_Mask_Y.TabIndex = 129
        T_Mask_Y.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        T_Mask_Y.ToolTipButton = ""
        T_Mask_Y.ToolTipTextbox = ""
        T_Mask_Y.UnFilledButtonImage = CType(resources.GetObject("T_Mask_Y.UnFilledButtonImage"), System.Drawing.Image)
        T_Mask_Y.UseSystemPasswordChar = False
        T_Mask_Y.WaterMarkColor = System.Drawing.Color.Gray
        T_Mask_Y.WaterMarkText = "Y"
        '
        'T_Mask_X
        '
        T_Mask_X.AutoCompleteCustomSource = Nothing
        T_Mask_X.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        T_Mask_X.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        T_Mask_X.ButtonBorderColor = System.Drawing.Color.Green
        T_Mask_X.ButtonBorderSize = 1
        T_Mask_X.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        T_Mask_X.ButtonMouseOverBackColor = System.Drawing.Color.Red
        T_Mask_X.ButtonVisible = False
        T_Mask_X.FilledButtonImage = CType(resources.GetObject("T_Mask_X.FilledButtonImage"), System.Drawing.Image)
        T_Mask_X.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        T_Mask_X.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        T_Mask_X.HoverButtonImage = CType(resources.GetObject("T_Mask_X.HoverButtonImage"), System.Drawing.Image)
        T_Mask_X.Location = New System.Drawing.Point(55, 97)
        T_Mask_X.MaxLength = 32767
        T_Mask_X.MultiLine = False
        T_Mask_X.Name = "T_Mask_X"
        T_Mask_X.ReadOnly = False
        T_Mask_X.Size = New System.Drawing.Size(60, 25)
        T_Mask_X.TabIndex = 128
        T_Mask_X.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        T_Mask_X.ToolTipButton = ""
        T_Mask_X.ToolTipTextbox = ""
        T_Mask_X.UnFilledButtonImage = CType(resources.GetObject("T_Mask_X.UnFilledButtonImage"), System.Drawing.Image)
        T_Mask_X.UseSystemPasswordChar = False
        T_Mask_X.WaterMarkColor = System.Drawing.Color.Gray
        T_Mask_X.WaterMarkText = "X"
        '
        'T_Mask_Height
        '
        T_Mask_Height.AutoCompleteCustomSource = Nothing
        T_Mask_Height.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        T_Mask_Height.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        T_Mask_Height.ButtonBorderColor = System.Drawing.Color.Green
        T_Mask_Height.ButtonBorderSize = 1
        T_Mask_Height.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        T_Mask_Height.ButtonMouseOverBackColor = System.Drawing.Color.Red
        T_Mask_Height.ButtonVisible = False
        T_Mask_Height.FilledButtonImage = CType(resources.GetObject("T_Mask_Height.FilledButtonImage"), System.Drawing.Image)
        T_Mask_Height.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        T_Mask_Height.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        T_Mask_Height.HoverButtonImage = CType(resources.GetObject("T_Mask_Height.HoverButtonImage"), System.Drawing.Image)
        T_Mask_Height.Location = New System.Drawing.Point(121, 66)
        T_Mask_Height.MaxLength = 32767
        T_Mask_Height.MultiLine = False
        T_Mask_Height.Name = "T_Mask_Height"
        T_Mask_Height.ReadOnly = False
        T_Mask_Height.Size = New System.Drawing.Size(60, 25)
        T_Mask_Height.TabIndex = 127
        T_Mask_Height.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        T_Mask_Height.ToolTipButton = ""
        T_Mask_Height.ToolTipTextbox = ""
        T_Mask_Height.UnFilledButtonImage = CType(resources.GetObject("T_Mask_Height.UnFilledButtonImage"), System.Drawing.Image)
        T_Mask_Height.UseSystemPasswordChar = False
        T_Mask_Height.WaterMarkColor = System.Drawing.Color.Gray
        T_Mask_Height.WaterMarkText = "Height"
        '
        'T_Mask_Width
        '
        T_Mask_Width.AutoCompleteCustomSource = Nothing
        T_Mask_Width.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        T_Mask_Width.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        T_Mask_Width.ButtonBorderColor = System.Drawing.Color.Green
        T_Mask_Width.ButtonBorderSize = 1
        T_Mask_Width.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        T_Mask_Width.ButtonMouseOverBackColor = System.Drawing.Color.Red
        T_Mask_Width.ButtonVisible = False
        T_Mask_Width.FilledButtonImage = CType(resources.GetObject("T_Mask_Width.FilledButtonImage"), System.Drawing.Image)
        T_Mask_Width.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        T_Mask_Width.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        T_Mask_Width.HoverButtonImage = CType(resources.GetObject("T_Mask_Width.HoverButtonImage"), System.Drawing.Image)
        T_Mask_Width.Location = New System.Drawing.Point(55, 66)
        T_Mask_Width.MaxLength = 32767
        T_Mask_Width.MultiLine = False
        T_Mask_Width.Name = "T_Mask_Width"
        T_Mask_Width.ReadOnly = False
        T_Mask_Width.Size = New System.Drawing.Size(60, 25)
        T_Mask_Width.TabIndex = 126
        T_Mask_Width.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        T_Mask_Width.ToolTipButton = ""
        T_Mask_Width.ToolTipTextbox = ""
        T_Mask_Width.UnFilledButtonImage = CType(resources.GetObject("T_Mask_Width.UnFilledButtonImage"), System.Drawing.Image)
        T_Mask_Width.UseSystemPasswordChar = False
        T_Mask_Width.WaterMarkColor = System.Drawing.Color.Gray
        T_Mask_Width.WaterMarkText = "Width"
        '
        'Label27
        '
        Label27.AutoSize = True
        Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Label27.Location = New System.Drawing.Point(9, 39)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(53, 13)
        Label27.TabIndex = 125
        Label27.Text = "MaskImg:"
        '
        'T_Mask_MaskImage
        '
        T_Mask_MaskImage.AutoCompleteCustomSource = Nothing
        T_Mask_MaskImage.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        T_Mask_MaskImage.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        T_Mask_MaskImage.ButtonBorderColor = System.Drawing.Color.Green
        T_Mask_MaskImage.ButtonBorderSize = 0
        T_Mask_MaskImage.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        T_Mask_MaskImage.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        T_Mask_MaskImage.ButtonVisible = True
        T_Mask_MaskImage.FilledButtonImage = My.Resources.Resources.picturesfolder_16
        T_Mask_MaskImage.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        T_Mask_MaskImage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        T_Mask_MaskImage.HoverButtonImage = My.Resources.Resources.picturesfolder_16
        T_Mask_MaskImage.Location = New System.Drawing.Point(62, 35)
        T_Mask_MaskImage.MaxLength = 32767
        T_Mask_MaskImage.MultiLine = False
        T_Mask_MaskImage.Name = "T_Mask_MaskImage"
        T_Mask_MaskImage.ReadOnly = False
        T_Mask_MaskImage.Size = New System.Drawing.Size(118, 25)
        T_Mask_MaskImage.TabIndex = 107
        T_Mask_MaskImage.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        T_Mask_MaskImage.ToolTipButton = "Set Mask Image"
        T_Mask_MaskImage.ToolTipTextbox = "Mask Image"
        T_Mask_MaskImage.UnFilledButtonImage = My.Resources.Resources.picturesfolder_16
        T_Mask_MaskImage.UseSystemPasswordChar = False
        T_Mask_MaskImage.WaterMarkColor = System.Drawing.Color.Gray
        T_Mask_MaskImage.WaterMarkText = "ImagePath..."
        '
        'ExpandCollapsePanel24
        '
        ExpandCollapsePanel24.BackgroundGradientColor1 = System.Drawing.Color.Gray
        ExpandCollapsePanel24.BackgroundGradientColor2 = System.Drawing.Color.White
        ExpandCollapsePanel24.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        ExpandCollapsePanel24.Controls.Add(Label29)
        ExpandCollapsePanel24.Controls.Add(T_Overlay_Opacity)
        ExpandCollapsePanel24.Controls.Add(T_Overlay_Y)
        ExpandCollapsePanel24.Controls.Add(T_Overlay_X)
        ExpandCollapsePanel24.Controls.Add(T_Overlay_Height)
        ExpandCollapsePanel24.Controls.Add(T_Overlay_Width)
        ExpandCollapsePanel24.Controls.Add(Label30)
        ExpandCollapsePanel24.Controls.Add(T_Overlay_MaskImage)
        ExpandCollapsePanel24.Expanded = False
        ExpandCollapsePanel24.ExpandedSize = New System.Drawing.Size(188, 171)
        ExpandCollapsePanel24.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        ExpandCollapsePanel24.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        ExpandCollapsePanel24.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ExpandCollapsePanel24.HeaderHasBackColor = True
        ExpandCollapsePanel24.HeaderHotIcon = Nothing
        ExpandCollapsePanel24.HeaderIcon = Nothing
        ExpandCollapsePanel24.HeaderText = "Overlay"
        ExpandCollapsePanel24.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        ExpandCollapsePanel24.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel24.IconCollapse"), System.Drawing.Image)
        ExpandCollapsePanel24.IconExpand = CType(resources.GetObject("ExpandCollapsePanel24.IconExpand"), System.Drawing.Image)
        ExpandCollapsePanel24.Location = New System.Drawing.Point(197, 282)
        ExpandCollapsePanel24.Name = "ExpandCollapsePanel24"
        ExpandCollapsePanel24.RoundCornerRadius = 9
        ExpandCollapsePanel24.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.BOTH
        ExpandCollapsePanel24.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        ExpandCollapsePanel24.Size = New System.Drawing.Size(188, 25)
        ExpandCollapsePanel24.TabIndex = 26
        ExpandCollapsePanel24.Text = "ExpandCollapsePanel24"
        '
        'Label29
        '
        Label29.AutoSize = True
        Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Label29.Location = New System.Drawing.Point(8, 149)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(48, 13)
        Label29.TabIndex = 142
        Label29.Text = "Opacity:"
        '
        'T_Overlay_Opacity
        '
        T_Overlay_Opacity.BallBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(255, Byte), Integer))
        T_Overlay_Opacity.BallDownColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        T_Overlay_Opacity.BallUpColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        T_Overlay_Opacity.BarColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        T_Overlay_Opacity.FilledTrackColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        T_Overlay_Opacity.FilledTrackLineColor = System.Drawing.Color.Black
        T_Overlay_Opacity.JumpToMouse = True
        T_Overlay_Opacity.Location = New System.Drawing.Point(55, 125)
        T_Overlay_Opacity.Maximum = 10
        T_Overlay_Opacity.Minimum = 0
        T_Overlay_Opacity.MinimumSize = New System.Drawing.Size(37, 22)
        T_Overlay_Opacity.Name = "T_Overlay_Opacity"
        T_Overlay_Opacity.ShowFilledTrackLine = False
        T_Overlay_Opacity.Size = New System.Drawing.Size(126, 40)
        T_Overlay_Opacity.TabIndex = 141
        T_Overlay_Opacity.Value = 0
        T_Overlay_Opacity.ValueColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer))
        T_Overlay_Opacity.ValueDivison = RenneLin.TrackBar.FlatTrackBar.ValueDivisor.NONE
        T_Overlay_Opacity.ValueShowString = True
        T_Overlay_Opacity.ValueToSet = 0!
        '
        'T_Overlay_Y
        '
        T_Overlay_Y.AutoCompleteCustomSource = Nothing
        T_Overlay_Y.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        T_Overlay_Y.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        T_Overlay_Y.ButtonBorderColor = System.Drawing.Color.Green
        T_Overlay_Y.ButtonBorderSize = 1
        T_Overlay_Y.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        T_Overlay_Y.ButtonMouseOverBackColor = System.Drawing.Color.Red
        T_Overlay_Y.ButtonVisible = False
        T_Overlay_Y.FilledButtonImage = CType(resources.GetObject("T_Overlay_Y.FilledButtonImage"), System.Drawing.Image)
        T_Overlay_Y.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        T_Overlay_Y.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        T_Overlay_Y.HoverButtonImage = CType(resources.GetObject("T_Overlay_Y.HoverButtonImage"), System.Drawing.Image)
        T_Overlay_Y.Location = New System.Drawing.Point(121, 94)
        T_Overlay_Y.MaxLength = 32767
        T_Overlay_Y.MultiLine = False
        T_Overlay_Y.Name = "T_Overlay_Y"
        T_Overlay_Y.ReadOnly = False
        T_Overlay_Y.Size = New System.Drawing.Size(60, 25)
        T_Overlay_Y.TabIndex = 140
        T_Overlay_Y.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        T_Overlay_Y.ToolTipButton = ""
        T_Overlay_Y.ToolTipTextbox = ""
        T_Overlay_Y.UnFilledButtonImage = CType(resources.GetObject("T_Overlay_Y.UnFilledButtonImage"), System.Drawing.Image)
        T_Overlay_Y.UseSystemPasswordChar = False
        T_Overlay_Y.WaterMarkColor = System.Drawing.Color.Gray
        T_Overlay_Y.WaterMarkText = "Y"
        '
        'T_Overlay_X
        '
        T_Overlay_X.AutoCompleteCustomSource = Nothing
        T_Overlay_X.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        T_Overlay_X.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        T_Overlay_X.ButtonBorderColor = System.Drawing.Color.Green
        T_Overlay_X.ButtonBorderSize = 1
        T_Overlay_X.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        T_Overlay_X.ButtonMouseOverBackColor = System.Drawing.Color.Red
        T_Overlay_X.ButtonVisible = False
        T_Overlay_X.FilledButtonImage = CType(resources.GetObject("T_Overlay_X.FilledButtonImage"), System.Drawing.Image)
        T_Overlay_X.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        T_Overlay_X.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        T_Overlay_X.HoverButtonImage = CType(resources.GetObject("T_Overlay_X.HoverButtonImage"), System.Drawing.Image)
        T_Overlay_X.Location = New System.Drawing.Point(55, 94)
        T_Overlay_X.MaxLength = 32767
        T_Overlay_X.MultiLine = False
        T_Overlay_X.Name = "T_Overlay_X"
        T_Overlay_X.ReadOnly = False
        T_Overlay_X.Size = New System.Drawing.Size(60, 25)
        T_Overlay_X.TabIndex = 139
        T_Overlay_X.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        T_Overlay_X.ToolTipButton = ""
        T_Overlay_X.ToolTipTextbox = ""
        T_Overlay_X.UnFilledButtonImage = CType(resources.GetObject("T_Overlay_X.UnFilledButtonImage"), System.Drawing.Image)
        T_Overlay_X.UseSystemPasswordChar = False
        T_Overlay_X.WaterMarkColor = System.Drawing.Color.Gray
        T_Overlay_X.WaterMarkText = "X"
        '
        'T_Overlay_Height
        '
        T_Overlay_Height.AutoCompleteCustomSource = Nothing
        T_Overlay_Height.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        T_Overlay_Height.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        T_Overlay_Height.ButtonBorderColor = System.Drawing.Color.Green
        T_Overlay_Height.ButtonBorderSize = 1
        T_Overlay_Height.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        T_Overlay_Height.ButtonMouseOverBackColor = System.Drawing.Color.Red
        T_Overlay_Height.ButtonVisible = False
        T_Overlay_Height.FilledButtonImage = CType(resources.GetObject("T_Overlay_Height.FilledButtonImage"), System.Drawing.Image)
        T_Overlay_Height.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        T_Overlay_Height.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        T_Overlay_Height.HoverButtonImage = CType(resources.GetObject("T_Overlay_Height.HoverButtonImage"), System.Drawing.Image)
        T_Overlay_Height.Location = New System.Drawing.Point(121, 63)
        T_Overlay_Height.MaxLength = 32767
        T_Overlay_Height.MultiLine = False
        T_Overlay_Height.Name = "T_Overlay_Height"
        T_Overlay_Height.ReadOnly = False
        T_Overlay_Height.Size = New System.Drawing.Size(60, 25)
        T_Overlay_Height.TabIndex = 138
        T_Overlay_Height.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        T_Overlay_Height.ToolTipButton = ""
        T_Overlay_Height.ToolTipTextbox = ""
        T_Overlay_Height.UnFilledButtonImage = CType(resources.GetObject("T_Overlay_Height.UnFilledButtonImage"), System.Drawing.Image)
        T_Overlay_Height.UseSystemPasswordChar = False
        T_Overlay_Height.WaterMarkColor = System.Drawing.Color.Gray
        T_Overlay_Height.WaterMarkText = "Height"
        '
        'T_Overlay_Width
        '
        T_Overlay_Width.AutoCompleteCustomSource = Nothing
        T_Overlay_Width.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        T_Overlay_Width.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        T_Overlay_Width.ButtonBorderColor = System.Drawing.Color.Green
        T_Overlay_Width.ButtonBorderSize = 1
        T_Overlay_Width.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        T_Overlay_Width.ButtonMouseOverBackColor = System.Drawing.Color.Red
        T_Overlay_Width.ButtonVisible = False
        T_Overlay_Width.FilledButtonImage = CType(resources.GetObject("T_Overlay_Width.FilledButtonImage"), System.Drawing.Image)
        T_Overlay_Width.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        T_Overlay_Width.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        T_Overlay_Width.HoverButtonImage = CType(resources.GetObject("T_Overlay_Width.HoverButtonImage"), System.Drawing.Image)
        T_Overlay_Width.Location = New System.Drawing.Point(55, 63)
        T_Overlay_Width.MaxLength = 32767
        T_Overlay_Width.MultiLine = False
        T_Overlay_Width.Name = "T_Overlay_Width"
        T_Overlay_Width.ReadOnly = False
        T_Overlay_Width.Size = New System.Drawing.Size(60, 25)
        T_Overlay_Width.TabIndex = 137
        T_Overlay_Width.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        T_Overlay_Width.ToolTipButton = ""
        T_Overlay_Width.ToolTipTextbox = ""
        T_Overlay_Width.UnFilledButtonImage = CType(resources.GetObject("T_Overlay_Width.UnFilledButtonImage"), System.Drawing.Image)
        T_Overlay_Width.UseSystemPasswordChar = False
        T_Overlay_Width.WaterMarkColor = System.Drawing.Color.Gray
        T_Overlay_Width.WaterMarkText = "Width"
        '
        'Label30
        '
        Label30.AutoSize = True
        Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Label30.Location = New System.Drawing.Point(9, 36)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(53, 13)
        Label30.TabIndex = 136
        Label30.Text = "MaskImg:"
        '
        'T_Overlay_MaskImage
        '
        T_Overlay_MaskImage.AutoCompleteCustomSource = Nothing
        T_Overlay_MaskImage.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        T_Overlay_MaskImage.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        T_Overlay_MaskImage.ButtonBorderColor = System.Drawing.Color.Green
        T_Overlay_MaskImage.ButtonBorderSize = 0
        T_Overlay_MaskImage.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        T_Overlay_MaskImage.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        T_Overlay_MaskImage.ButtonVisible = True
        T_Overlay_MaskImage.FilledButtonImage = My.Resources.Resources.picturesfolder_16
        T_Overlay_MaskImage.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        T_Overlay_MaskImage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        T_Overlay_MaskImage.HoverButtonImage = My.Resources.Resources.picturesfolder_16
        T_Overlay_MaskImage.Location = New System.Drawing.Point(62, 32)
        T_Overlay_MaskImage.MaxLength = 32767
        T_Overlay_MaskImage.MultiLine = False
        T_Overlay_MaskImage.Name = "T_Overlay_MaskImage"
        T_Overlay_MaskImage.ReadOnly = False
        T_Overlay_MaskImage.Size = New System.Drawing.Size(118, 25)
        T_Overlay_MaskImage.TabIndex = 135
        T_Overlay_MaskImage.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        T_Overlay_MaskImage.ToolTipButton = "Set Mask Image"
        T_Overlay_MaskImage.ToolTipTextbox = "Mask Image"
        T_Overlay_MaskImage.UnFilledButtonImage = My.Resources.Resources.picturesfolder_16
        T_Overlay_MaskImage.UseSystemPasswordChar = False
        T_Overlay_MaskImage.WaterMarkColor = System.Drawing.Color.Gray
        T_Overlay_MaskImage.WaterMarkText = "ImagePath..."
        '
        'ExpandCollapsePanel25
        '
        ExpandCollapsePanel25.BackgroundGradientColor1 = System.Drawing.Color.Gray
        ExpandCollapsePanel25.BackgroundGradientColor2 = System.Drawing.Color.White
        ExpandCollapsePanel25.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        ExpandCollapsePanel25.Controls.Add(Label31)
        ExpandCollapsePanel25.Controls.Add(T_Pixelate_PixelSize)
        ExpandCollapsePanel25.Controls.Add(T_Pixelate_Y)
        ExpandCollapsePanel25.Controls.Add(T_Pixelate_X)
        ExpandCollapsePanel25.Controls.Add(T_Pixelate_Height)
        ExpandCollapsePanel25.Controls.Add(T_Pixelate_Width)
        ExpandCollapsePanel25.Expanded = False
        ExpandCollapsePanel25.ExpandedSize = New System.Drawing.Size(188, 127)
        ExpandCollapsePanel25.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        ExpandCollapsePanel25.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        ExpandCollapsePanel25.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ExpandCollapsePanel25.HeaderHasBackColor = True
        ExpandCollapsePanel25.HeaderHotIcon = Nothing
        ExpandCollapsePanel25.HeaderIcon = Nothing
        ExpandCollapsePanel25.HeaderText = "Pixelate"
        ExpandCollapsePanel25.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        ExpandCollapsePanel25.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel25.IconCollapse"), System.Drawing.Image)
        ExpandCollapsePanel25.IconExpand = CType(resources.GetObject("ExpandCollapsePanel25.IconExpand"), System.Drawing.Image)
        ExpandCollapsePanel25.Location = New System.Drawing.Point(197, 313)
        ExpandCollapsePanel25.Name = "ExpandCollapsePanel25"
        ExpandCollapsePanel25.RoundCornerRadius = 9
        ExpandCollapsePanel25.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.BOTH
        ExpandCollapsePanel25.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        ExpandCollapsePanel25.Size = New System.Drawing.Size(188, 25)
        ExpandCollapsePanel25.TabIndex = 27
        ExpandCollapsePanel25.Text = "ExpandCollapsePanel25"
        '
        'Label31
        '
        Label31.AutoSize = True
        Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Label31.Location = New System.Drawing.Point(8, 39)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(52, 13)
        Label31.TabIndex = 146
        Label31.Text = "PixelSize:"
        '
        'T_Pixelate_PixelSize
        '
        T_Pixelate_PixelSize.AutoCompleteCustomSource = Nothing
        T_Pixelate_PixelSize.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        T_Pixelate_PixelSize.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        T_Pixelate_PixelSize.ButtonBorderColor = System.Drawing.Color.Green
        T_Pixelate_PixelSize.ButtonBorderSize = 0
        T_Pixelate_PixelSize.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        T_Pixelate_PixelSize.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        T_Pixelate_PixelSize.ButtonVisible = False
        T_Pixelate_PixelSize.FilledButtonImage = My.Resources.Resources.picturesfolder_16
        T_Pixelate_PixelSize.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        T_Pixelate_PixelSize.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        T_Pixelate_PixelSize.HoverButtonImage = My.Resources.Resources.picturesfolder_16
        T_Pixelate_PixelSize.Location = New System.Drawing.Point(61, 34)
        T_Pixelate_PixelSize.MaxLength = 32767
        T_Pixelate_PixelSize.MultiLine = False
        T_Pixelate_PixelSize.Name = "T_Pixelate_PixelSize"
        T_Pixelate_PixelSize.ReadOnly = False
        T_Pixelate_PixelSize.Size = New System.Drawing.Size(118, 25)
        T_Pixelate_PixelSize.TabIndex = 145
        T_Pixelate_PixelSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        T_Pixelate_PixelSize.ToolTipButton = ""
        T_Pixelate_PixelSize.ToolTipTextbox = "Pixel Size"
        T_Pixelate_PixelSize.UnFilledButtonImage = My.Resources.Resources.picturesfolder_16
        T_Pixelate_PixelSize.UseSystemPasswordChar = False
        T_Pixelate_PixelSize.WaterMarkColor = System.Drawing.Color.Gray
        T_Pixelate_PixelSize.WaterMarkText = "PixelSize"
        '
        'T_Pixelate_Y
        '
        T_Pixelate_Y.AutoCompleteCustomSource = Nothing
        T_Pixelate_Y.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        T_Pixelate_Y.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        T_Pixelate_Y.ButtonBorderColor = System.Drawing.Color.Green
        T_Pixelate_Y.ButtonBorderSize = 1
        T_Pixelate_Y.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        T_Pixelate_Y.ButtonMouseOverBackColor = System.Drawing.Color.Red
        T_Pixelate_Y.ButtonVisible = False
        T_Pixelate_Y.FilledButtonImage = CType(resources.GetObject("T_Pixelate_Y.FilledButtonImage"), System.Drawing.Image)
        T_Pixelate_Y.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        T_Pixelate_Y.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        T_Pixelate_Y.HoverButtonImage = CType(resources.GetObject("T_Pixelate_Y.HoverButtonImage"), System.Drawing.Image)
        T_Pixelate_Y.Location = New System.Drawing.Point(121, 96)
        T_Pixelate_Y.MaxLength = 32767
        T_Pixelate_Y.MultiLine = False
        T_Pixelate_Y.Name = "T_Pixelate_Y"
        T_Pixelate_Y.ReadOnly = False
        T_Pixelate_Y.Size = New System.Drawing.Size(60, 25)
        T_Pixelate_Y.TabIndex = 144
        T_Pixelate_Y.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        T_Pixelate_Y.ToolTipButton = ""
        T_Pixelate_Y.ToolTipTextbox = ""
        T_Pixelate_Y.UnFilledButtonImage = CType(resources.GetObject("T_Pixelate_Y.UnFilledButtonImage"), System.Drawing.Image)
        T_Pixelate_Y.UseSystemPasswordChar = False
        T_Pixelate_Y.WaterMarkColor = System.Drawing.Color.Gray
        T_Pixelate_Y.WaterMarkText = "Y"
        '
        'T_Pixelate_X
        '
        T_Pixelate_X.AutoCompleteCustomSource = Nothing
        T_Pixelate_X.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        T_Pixelate_X.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        T_Pixelate_X.ButtonBorderColor = System.Drawing.Color.Green
        T_Pixelate_X.ButtonBorderSize = 1
        T_Pixelate_X.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        T_Pixelate_X.ButtonMouseOverBackColor = System.Drawing.Color.Red
        T_Pixelate_X.ButtonVisible = False
        T_Pixelate_X.FilledButtonImage = CType(resources.GetObject("T_Pixelate_X.FilledButtonImage"), System.Drawing.Image)
        T_Pixelate_X.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        T_Pixelate_X.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        T_Pixelate_X.HoverButtonImage = CType(resources.GetObject("T_Pixelate_X.HoverButtonImage"), System.Drawing.Image)
        T_Pixelate_X.Location = New System.Drawing.Point(55, 96)
        T_Pixelate_X.MaxLength = 32767
        T_Pixelate_X.MultiLine = False
        T_Pixelate_X.Name = "T_Pixelate_X"
        T_Pixelate_X.ReadOnly = False
        T_Pixelate_X.Size = New System.Drawing.Size(60, 25)
        T_Pixelate_X.TabIndex = 143
        T_Pixelate_X.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        T_Pixelate_X.ToolTipButton = ""
        T_Pixelate_X.ToolTipTextbox = ""
        T_Pixelate_X.UnFilledButtonImage = CType(resources.GetObject("T_Pixelate_X.UnFilledButtonImage"), System.Drawing.Image)
        T_Pixelate_X.UseSystemPasswordChar = False
        T_Pixelate_X.WaterMarkColor = System.Drawing.Color.Gray
        T_Pixelate_X.WaterMarkText = "X"
        '
        'T_Pixelate_Height
        '
        T_Pixelate_Height.AutoCompleteCustomSource = Nothing
        T_Pixelate_Height.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        T_Pixelate_Height.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        T_Pixelate_Height.ButtonBorderColor = System.Drawing.Color.Green
        T_Pixelate_Height.ButtonBorderSize = 1
        T_Pixelate_Height.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        T_Pixelate_Height.ButtonMouseOverBackColor = System.Drawing.Color.Red
        T_Pixelate_Height.ButtonVisible = False
        T_Pixelate_Height.FilledButtonImage = CType(resources.GetObject("T_Pixelate_Height.FilledButtonImage"), System.Drawing.Image)
        T_Pixelate_Height.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        T_Pixelate_Height.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        T_Pixelate_Height.HoverButtonImage = CType(resources.GetObject("T_Pixelate_Height.HoverButtonImage"), System.Drawing.Image)
        T_Pixelate_Height.Location = New System.Drawing.Point(121, 65)
        T_Pixelate_Height.MaxLength = 32767
        T_Pixelate_Height.MultiLine = False
        T_Pixelate_Height.Name = "T_Pixelate_Height"
        T_Pixelate_Height.ReadOnly = False
        T_Pixelate_Height.Size = New System.Drawing.Size(60, 25)
        T_Pixelate_Height.TabIndex = 142
        T_Pixelate_Height.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        T_Pixelate_Height.ToolTipButton = ""
        T_Pixelate_Height.ToolTipTextbox = ""
    End Sub

End Class
