Partial Class _Opations
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(_Opations))
        '
        'T_Cloudinary_APIKey
        '
        Me.T_Cloudinary_APIKey.Location = New System.Drawing.Point(7, 66)
        Me.T_Cloudinary_APIKey.MaxLength = 32767
        Me.T_Cloudinary_APIKey.MultiLine = False
        Me.T_Cloudinary_APIKey.Name = "T_Cloudinary_APIKey"
        Me.T_Cloudinary_APIKey.ReadOnly = False
        Me.T_Cloudinary_APIKey.Size = New System.Drawing.Size(168, 29)
        Me.T_Cloudinary_APIKey.TabIndex = 107
        Me.T_Cloudinary_APIKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Cloudinary_APIKey.ToolTipButton = ""
        Me.T_Cloudinary_APIKey.ToolTipTextbox = "API Key"
        Me.T_Cloudinary_APIKey.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Cloudinary_APIKey.UseSystemPasswordChar = False
        Me.T_Cloudinary_APIKey.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Cloudinary_APIKey.WaterMarkText = "API Key..."
        '
        'T_Cloudinary_CloudName
        '
        Me.T_Cloudinary_CloudName.AutoCompleteCustomSource = Nothing
        Me.T_Cloudinary_CloudName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Cloudinary_CloudName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Cloudinary_CloudName.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Cloudinary_CloudName.ButtonBorderSize = 0
        Me.T_Cloudinary_CloudName.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Cloudinary_CloudName.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Cloudinary_CloudName.ButtonVisible = False
        Me.T_Cloudinary_CloudName.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_Cloudinary_CloudName.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Cloudinary_CloudName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Cloudinary_CloudName.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Cloudinary_CloudName.Location = New System.Drawing.Point(7, 31)
        Me.T_Cloudinary_CloudName.MaxLength = 32767
        Me.T_Cloudinary_CloudName.MultiLine = False
        Me.T_Cloudinary_CloudName.Name = "T_Cloudinary_CloudName"
        Me.T_Cloudinary_CloudName.ReadOnly = False
        Me.T_Cloudinary_CloudName.Size = New System.Drawing.Size(168, 29)
        Me.T_Cloudinary_CloudName.TabIndex = 106
        Me.T_Cloudinary_CloudName.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Cloudinary_CloudName.ToolTipButton = ""
        Me.T_Cloudinary_CloudName.ToolTipTextbox = "Cloud Name"
        Me.T_Cloudinary_CloudName.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Cloudinary_CloudName.UseSystemPasswordChar = False
        Me.T_Cloudinary_CloudName.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Cloudinary_CloudName.WaterMarkText = "Cloud Name..."
        '
        'P_AllwayCloud
        '
        Me.P_AllwayCloud.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_AllwayCloud.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_AllwayCloud.BorderColor = System.Drawing.Color.Gray
        Me.P_AllwayCloud.Controls.Add(Me.B_AllwayCloud)
        Me.P_AllwayCloud.Controls.Add(Me.T_AllwayCloud_Pass)
        Me.P_AllwayCloud.Controls.Add(Me.T_AllwayCloud_User)
        Me.P_AllwayCloud.Expanded = False
        Me.P_AllwayCloud.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_AllwayCloud.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_AllwayCloud.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_AllwayCloud.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_AllwayCloud.HeaderHasBackColor = True
        Me.P_AllwayCloud.HeaderHotIcon = CType(resources.GetObject("P_AllwayCloud.HeaderHotIcon"), System.Drawing.Image)
        Me.P_AllwayCloud.HeaderIcon = My.Resources.Resources.AllwayCloud_16
        Me.P_AllwayCloud.HeaderText = "AllwayCloud.com"
        Me.P_AllwayCloud.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_AllwayCloud.IconCollapse = CType(resources.GetObject("P_AllwayCloud.IconCollapse"), System.Drawing.Image)
        Me.P_AllwayCloud.IconExpand = CType(resources.GetObject("P_AllwayCloud.IconExpand"), System.Drawing.Image)
        Me.P_AllwayCloud.Location = New System.Drawing.Point(191, 406)
        Me.P_AllwayCloud.Name = "P_AllwayCloud"
        Me.P_AllwayCloud.RoundCornerRadius = 8
        Me.P_AllwayCloud.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.P_AllwayCloud.SeparatorColor = System.Drawing.Color.Gray
        Me.P_AllwayCloud.Size = New System.Drawing.Size(182, 25)
        Me.P_AllwayCloud.TabIndex = 27
        '
        'B_AllwayCloud
        '
        Me.B_AllwayCloud.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_AllwayCloud.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_AllwayCloud.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_AllwayCloud.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_AllwayCloud.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_AllwayCloud.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_AllwayCloud.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_AllwayCloud.Location = New System.Drawing.Point(46, 101)
        Me.B_AllwayCloud.Name = "B_AllwayCloud"
        Me.B_AllwayCloud.Size = New System.Drawing.Size(91, 26)
        Me.B_AllwayCloud.TabIndex = 108
        Me.B_AllwayCloud.Text = "Login"
        Me.B_AllwayCloud.UseVisualStyleBackColor = False
        '
        'T_AllwayCloud_Pass
        '
        Me.T_AllwayCloud_Pass.AutoCompleteCustomSource = Nothing
        Me.T_AllwayCloud_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_AllwayCloud_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_AllwayCloud_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_AllwayCloud_Pass.ButtonBorderSize = 0
        Me.T_AllwayCloud_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_AllwayCloud_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_AllwayCloud_Pass.ButtonVisible = False
        Me.T_AllwayCloud_Pass.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_AllwayCloud_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_AllwayCloud_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_AllwayCloud_Pass.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_AllwayCloud_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_AllwayCloud_Pass.MaxLength = 32767
        Me.T_AllwayCloud_Pass.MultiLine = False
        Me.T_AllwayCloud_Pass.Name = "T_AllwayCloud_Pass"
        Me.T_AllwayCloud_Pass.ReadOnly = False
        Me.T_AllwayCloud_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_AllwayCloud_Pass.TabIndex = 107
        Me.T_AllwayCloud_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_AllwayCloud_Pass.ToolTipButton = ""
        Me.T_AllwayCloud_Pass.ToolTipTextbox = "Password"
        Me.T_AllwayCloud_Pass.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_AllwayCloud_Pass.UseSystemPasswordChar = False
        Me.T_AllwayCloud_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_AllwayCloud_Pass.WaterMarkText = "Password..."
        '
        'T_AllwayCloud_User
        '
        Me.T_AllwayCloud_User.AutoCompleteCustomSource = Nothing
        Me.T_AllwayCloud_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_AllwayCloud_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_AllwayCloud_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_AllwayCloud_User.ButtonBorderSize = 0
        Me.T_AllwayCloud_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_AllwayCloud_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_AllwayCloud_User.ButtonVisible = False
        Me.T_AllwayCloud_User.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_AllwayCloud_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_AllwayCloud_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_AllwayCloud_User.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_AllwayCloud_User.Location = New System.Drawing.Point(7, 31)
        Me.T_AllwayCloud_User.MaxLength = 32767
        Me.T_AllwayCloud_User.MultiLine = False
        Me.T_AllwayCloud_User.Name = "T_AllwayCloud_User"
        Me.T_AllwayCloud_User.ReadOnly = False
        Me.T_AllwayCloud_User.Size = New System.Drawing.Size(168, 29)
        Me.T_AllwayCloud_User.TabIndex = 106
        Me.T_AllwayCloud_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_AllwayCloud_User.ToolTipButton = ""
        Me.T_AllwayCloud_User.ToolTipTextbox = "Username"
        Me.T_AllwayCloud_User.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_AllwayCloud_User.UseSystemPasswordChar = False
        Me.T_AllwayCloud_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_AllwayCloud_User.WaterMarkText = "Username..."
        '
        'P_AllSync
        '
        Me.P_AllSync.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_AllSync.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_AllSync.BorderColor = System.Drawing.Color.Gray
        Me.P_AllSync.Controls.Add(Me.B_AllSync)
        Me.P_AllSync.Controls.Add(Me.T_AllSync_Pass)
        Me.P_AllSync.Controls.Add(Me.T_AllSync_User)
        Me.P_AllSync.Expanded = False
        Me.P_AllSync.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_AllSync.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_AllSync.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_AllSync.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_AllSync.HeaderHasBackColor = True
        Me.P_AllSync.HeaderHotIcon = CType(resources.GetObject("P_AllSync.HeaderHotIcon"), System.Drawing.Image)
        Me.P_AllSync.HeaderIcon = My.Resources.Resources.AllSync_16
        Me.P_AllSync.HeaderText = "AllSync.com"
        Me.P_AllSync.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_AllSync.IconCollapse = CType(resources.GetObject("P_AllSync.IconCollapse"), System.Drawing.Image)
        Me.P_AllSync.IconExpand = CType(resources.GetObject("P_AllSync.IconExpand"), System.Drawing.Image)
        Me.P_AllSync.Location = New System.Drawing.Point(3, 437)
        Me.P_AllSync.Name = "P_AllSync"
        Me.P_AllSync.RoundCornerRadius = 8
        Me.P_AllSync.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.P_AllSync.SeparatorColor = System.Drawing.Color.Gray
        Me.P_AllSync.Size = New System.Drawing.Size(182, 25)
        Me.P_AllSync.TabIndex = 28
        '
        'B_AllSync
        '
        Me.B_AllSync.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_AllSync.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_AllSync.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_AllSync.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_AllSync.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_AllSync.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_AllSync.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_AllSync.Location = New System.Drawing.Point(46, 101)
        Me.B_AllSync.Name = "B_AllSync"
        Me.B_AllSync.Size = New System.Drawing.Size(91, 26)
        Me.B_AllSync.TabIndex = 108
        Me.B_AllSync.Text = "Login"
        Me.B_AllSync.UseVisualStyleBackColor = False
        '
        'T_AllSync_Pass
        '
        Me.T_AllSync_Pass.AutoCompleteCustomSource = Nothing
        Me.T_AllSync_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_AllSync_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_AllSync_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_AllSync_Pass.ButtonBorderSize = 0
        Me.T_AllSync_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_AllSync_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_AllSync_Pass.ButtonVisible = False
        Me.T_AllSync_Pass.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_AllSync_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_AllSync_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_AllSync_Pass.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_AllSync_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_AllSync_Pass.MaxLength = 32767
        Me.T_AllSync_Pass.MultiLine = False
        Me.T_AllSync_Pass.Name = "T_AllSync_Pass"
        Me.T_AllSync_Pass.ReadOnly = False
        Me.T_AllSync_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_AllSync_Pass.TabIndex = 107
        Me.T_AllSync_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_AllSync_Pass.ToolTipButton = ""
        Me.T_AllSync_Pass.ToolTipTextbox = "Password"
        Me.T_AllSync_Pass.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_AllSync_Pass.UseSystemPasswordChar = False
        Me.T_AllSync_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_AllSync_Pass.WaterMarkText = "Password..."
        '
        'T_AllSync_User
        '
        Me.T_AllSync_User.AutoCompleteCustomSource = Nothing
        Me.T_AllSync_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_AllSync_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_AllSync_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_AllSync_User.ButtonBorderSize = 0
        Me.T_AllSync_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_AllSync_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_AllSync_User.ButtonVisible = False
        Me.T_AllSync_User.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_AllSync_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_AllSync_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_AllSync_User.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_AllSync_User.Location = New System.Drawing.Point(7, 31)
        Me.T_AllSync_User.MaxLength = 32767
        Me.T_AllSync_User.MultiLine = False
        Me.T_AllSync_User.Name = "T_AllSync_User"
        Me.T_AllSync_User.ReadOnly = False
        Me.T_AllSync_User.Size = New System.Drawing.Size(168, 29)
        Me.T_AllSync_User.TabIndex = 106
        Me.T_AllSync_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_AllSync_User.ToolTipButton = ""
        Me.T_AllSync_User.ToolTipTextbox = "Username"
        Me.T_AllSync_User.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_AllSync_User.UseSystemPasswordChar = False
        Me.T_AllSync_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_AllSync_User.WaterMarkText = "Username..."
        '
        'P_UpThere
        '
        Me.P_UpThere.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_UpThere.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_UpThere.BorderColor = System.Drawing.Color.Gray
        Me.P_UpThere.Controls.Add(Me.B_UpThere)
        Me.P_UpThere.Controls.Add(Me.T_UpThere_Pass)
        Me.P_UpThere.Controls.Add(Me.T_UpThere_User)
        Me.P_UpThere.Expanded = False
        Me.P_UpThere.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_UpThere.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_UpThere.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_UpThere.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_UpThere.HeaderHasBackColor = True
        Me.P_UpThere.HeaderHotIcon = CType(resources.GetObject("P_UpThere.HeaderHotIcon"), System.Drawing.Image)
        Me.P_UpThere.HeaderIcon = My.Resources.Resources.UpThere_16
        Me.P_UpThere.HeaderText = "UpThere.com"
        Me.P_UpThere.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_UpThere.IconCollapse = CType(resources.GetObject("P_UpThere.IconCollapse"), System.Drawing.Image)
        Me.P_UpThere.IconExpand = CType(resources.GetObject("P_UpThere.IconExpand"), System.Drawing.Image)
        Me.P_UpThere.Location = New System.Drawing.Point(191, 437)
        Me.P_UpThere.Name = "P_UpThere"
        Me.P_UpThere.RoundCornerRadius = 8
        Me.P_UpThere.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.P_UpThere.SeparatorColor = System.Drawing.Color.Gray
        Me.P_UpThere.Size = New System.Drawing.Size(182, 25)
        Me.P_UpThere.TabIndex = 29
        '
        'B_UpThere
        '
        Me.B_UpThere.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_UpThere.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_UpThere.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_UpThere.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_UpThere.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_UpThere.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_UpThere.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_UpThere.Location = New System.Drawing.Point(46, 101)
        Me.B_UpThere.Name = "B_UpThere"
        Me.B_UpThere.Size = New System.Drawing.Size(91, 26)
        Me.B_UpThere.TabIndex = 108
        Me.B_UpThere.Text = "Login"
        Me.B_UpThere.UseVisualStyleBackColor = False
        '
        'T_UpThere_Pass
        '
        Me.T_UpThere_Pass.AutoCompleteCustomSource = Nothing
        Me.T_UpThere_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_UpThere_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_UpThere_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_UpThere_Pass.ButtonBorderSize = 0
        Me.T_UpThere_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_UpThere_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_UpThere_Pass.ButtonVisible = False
        Me.T_UpThere_Pass.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_UpThere_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_UpThere_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_UpThere_Pass.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_UpThere_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_UpThere_Pass.MaxLength = 32767
        Me.T_UpThere_Pass.MultiLine = False
        Me.T_UpThere_Pass.Name = "T_UpThere_Pass"
        Me.T_UpThere_Pass.ReadOnly = False
        Me.T_UpThere_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_UpThere_Pass.TabIndex = 107
        Me.T_UpThere_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_UpThere_Pass.ToolTipButton = ""
        Me.T_UpThere_Pass.ToolTipTextbox = "Password"
        Me.T_UpThere_Pass.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_UpThere_Pass.UseSystemPasswordChar = False
        Me.T_UpThere_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_UpThere_Pass.WaterMarkText = "Password..."
        '
        'T_UpThere_User
        '
        Me.T_UpThere_User.AutoCompleteCustomSource = Nothing
        Me.T_UpThere_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_UpThere_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_UpThere_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_UpThere_User.ButtonBorderSize = 0
        Me.T_UpThere_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_UpThere_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_UpThere_User.ButtonVisible = False
        Me.T_UpThere_User.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_UpThere_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_UpThere_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_UpThere_User.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_UpThere_User.Location = New System.Drawing.Point(7, 31)
        Me.T_UpThere_User.MaxLength = 32767
        Me.T_UpThere_User.MultiLine = False
        Me.T_UpThere_User.Name = "T_UpThere_User"
        Me.T_UpThere_User.ReadOnly = False
        Me.T_UpThere_User.Size = New System.Drawing.Size(168, 29)
        Me.T_UpThere_User.TabIndex = 106
        Me.T_UpThere_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_UpThere_User.ToolTipButton = ""
        Me.T_UpThere_User.ToolTipTextbox = "Username"
        Me.T_UpThere_User.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_UpThere_User.UseSystemPasswordChar = False
        Me.T_UpThere_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_UpThere_User.WaterMarkText = "Username..."
        '
        'P_Hostr
        '
        Me.P_Hostr.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_Hostr.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_Hostr.BorderColor = System.Drawing.Color.Gray
        Me.P_Hostr.Controls.Add(Me.Button3)
        Me.P_Hostr.Controls.Add(Me.T_Hostr_Pass)
        Me.P_Hostr.Controls.Add(Me.T_Hostr_User)
        Me.P_Hostr.Expanded = False
        Me.P_Hostr.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_Hostr.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_Hostr.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_Hostr.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_Hostr.HeaderHasBackColor = True
        Me.P_Hostr.HeaderHotIcon = CType(resources.GetObject("P_Hostr.HeaderHotIcon"), System.Drawing.Image)
        Me.P_Hostr.HeaderIcon = My.Resources.Resources.hostr_16
        Me.P_Hostr.HeaderText = "Hostr.co"
        Me.P_Hostr.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_Hostr.IconCollapse = CType(resources.GetObject("P_Hostr.IconCollapse"), System.Drawing.Image)
        Me.P_Hostr.IconExpand = CType(resources.GetObject("P_Hostr.IconExpand"), System.Drawing.Image)
        Me.P_Hostr.Location = New System.Drawing.Point(3, 468)
        Me.P_Hostr.Name = "P_Hostr"
        Me.P_Hostr.RoundCornerRadius = 8
        Me.P_Hostr.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.P_Hostr.SeparatorColor = System.Drawing.Color.Gray
        Me.P_Hostr.Size = New System.Drawing.Size(182, 25)
        Me.P_Hostr.TabIndex = 30
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Button3.Location = New System.Drawing.Point(46, 101)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(91, 26)
        Me.Button3.TabIndex = 108
        Me.Button3.Text = "Login"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'T_Hostr_Pass
        '
        Me.T_Hostr_Pass.AutoCompleteCustomSource = Nothing
        Me.T_Hostr_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Hostr_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Hostr_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Hostr_Pass.ButtonBorderSize = 0
        Me.T_Hostr_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Hostr_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Hostr_Pass.ButtonVisible = False
        Me.T_Hostr_Pass.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_Hostr_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Hostr_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Hostr_Pass.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Hostr_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_Hostr_Pass.MaxLength = 32767
        Me.T_Hostr_Pass.MultiLine = False
        Me.T_Hostr_Pass.Name = "T_Hostr_Pass"
        Me.T_Hostr_Pass.ReadOnly = False
        Me.T_Hostr_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_Hostr_Pass.TabIndex = 107
        Me.T_Hostr_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Hostr_Pass.ToolTipButton = ""
        Me.T_Hostr_Pass.ToolTipTextbox = "Password"
        Me.T_Hostr_Pass.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Hostr_Pass.UseSystemPasswordChar = False
        Me.T_Hostr_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Hostr_Pass.WaterMarkText = "Password..."
        '
        'T_Hostr_User
        '
        Me.T_Hostr_User.AutoCompleteCustomSource = Nothing
        Me.T_Hostr_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Hostr_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Hostr_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Hostr_User.ButtonBorderSize = 0
        Me.T_Hostr_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Hostr_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Hostr_User.ButtonVisible = False
        Me.T_Hostr_User.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_Hostr_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Hostr_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Hostr_User.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Hostr_User.Location = New System.Drawing.Point(7, 31)
        Me.T_Hostr_User.MaxLength = 32767
        Me.T_Hostr_User.MultiLine = False
        Me.T_Hostr_User.Name = "T_Hostr_User"
        Me.T_Hostr_User.ReadOnly = False
        Me.T_Hostr_User.Size = New System.Drawing.Size(168, 29)
        Me.T_Hostr_User.TabIndex = 106
        Me.T_Hostr_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Hostr_User.ToolTipButton = ""
        Me.T_Hostr_User.ToolTipTextbox = "Username"
        Me.T_Hostr_User.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Hostr_User.UseSystemPasswordChar = False
        Me.T_Hostr_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Hostr_User.WaterMarkText = "Username..."
        '
        'P_RGHost
        '
        Me.P_RGHost.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_RGHost.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_RGHost.BorderColor = System.Drawing.Color.Gray
        Me.P_RGHost.Controls.Add(Me.T_RGHost_APIKey)
        Me.P_RGHost.Controls.Add(Me.Button1)
        Me.P_RGHost.Expanded = False
        Me.P_RGHost.ExpandedSize = New System.Drawing.Size(182, 108)
        Me.P_RGHost.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_RGHost.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_RGHost.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_RGHost.HeaderHasBackColor = True
        Me.P_RGHost.HeaderHotIcon = CType(resources.GetObject("P_RGHost.HeaderHotIcon"), System.Drawing.Image)
        Me.P_RGHost.HeaderIcon = My.Resources.Resources.rghost_16
        Me.P_RGHost.HeaderText = "RGHost.net"
        Me.P_RGHost.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_RGHost.IconCollapse = CType(resources.GetObject("P_RGHost.IconCollapse"), System.Drawing.Image)
        Me.P_RGHost.IconExpand = CType(resources.GetObject("P_RGHost.IconExpand"), System.Drawing.Image)
        Me.P_RGHost.Location = New System.Drawing.Point(191, 468)
        Me.P_RGHost.Name = "P_RGHost"
        Me.P_RGHost.RoundCornerRadius = 8
        Me.P_RGHost.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.P_RGHost.SeparatorColor = System.Drawing.Color.Gray
        Me.P_RGHost.Size = New System.Drawing.Size(182, 25)
        Me.P_RGHost.TabIndex = 31
        '
        'T_RGHost_APIKey
        '
        Me.T_RGHost_APIKey.AutoCompleteCustomSource = Nothing
        Me.T_RGHost_APIKey.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_RGHost_APIKey.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_RGHost_APIKey.ButtonBorderColor = System.Drawing.Color.White
        Me.T_RGHost_APIKey.ButtonBorderSize = 0
        Me.T_RGHost_APIKey.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_RGHost_APIKey.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_RGHost_APIKey.ButtonVisible = True
        Me.T_RGHost_APIKey.FilledButtonImage = CType(resources.GetObject("T_RGHost_APIKey.FilledButtonImage"), System.Drawing.Image)
        Me.T_RGHost_APIKey.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_RGHost_APIKey.ForeColor = System.Drawing.SystemColors.ControlText
        Me.T_RGHost_APIKey.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_RGHost_APIKey.Location = New System.Drawing.Point(7, 35)
        Me.T_RGHost_APIKey.MaxLength = 32767
        Me.T_RGHost_APIKey.MultiLine = False
        Me.T_RGHost_APIKey.Name = "T_RGHost_APIKey"
        Me.T_RGHost_APIKey.ReadOnly = False
        Me.T_RGHost_APIKey.Size = New System.Drawing.Size(168, 29)
        Me.T_RGHost_APIKey.TabIndex = 109
        Me.T_RGHost_APIKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_RGHost_APIKey.ToolTipButton = "Get API"
        Me.T_RGHost_APIKey.ToolTipTextbox = "your APIKey"
        Me.T_RGHost_APIKey.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_RGHost_APIKey.UseSystemPasswordChar = False
        Me.T_RGHost_APIKey.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_RGHost_APIKey.WaterMarkText = "APIKey..."
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(46, 71)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(91, 26)
        Me.Button1.TabIndex = 108
        Me.Button1.Text = "Login"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'P_Gett
        '
        Me.P_Gett.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_Gett.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_Gett.BorderColor = System.Drawing.Color.Gray
        Me.P_Gett.Controls.Add(Me.Button2)
        Me.P_Gett.Controls.Add(Me.T_Gett_Pass)
        Me.P_Gett.Controls.Add(Me.T_Gett_User)
        Me.P_Gett.Expanded = False
        Me.P_Gett.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_Gett.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_Gett.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_Gett.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_Gett.HeaderHasBackColor = True
        Me.P_Gett.HeaderHotIcon = CType(resources.GetObject("P_Gett.HeaderHotIcon"), System.Drawing.Image)
        Me.P_Gett.HeaderIcon = My.Resources.Resources.gett_16
        Me.P_Gett.HeaderText = "Ge.tt"
        Me.P_Gett.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_Gett.IconCollapse = CType(resources.GetObject("P_Gett.IconCollapse"), System.Drawing.Image)
        Me.P_Gett.IconExpand = CType(resources.GetObject("P_Gett.IconExpand"), System.Drawing.Image)
        Me.P_Gett.Location = New System.Drawing.Point(3, 499)
        Me.P_Gett.Name = "P_Gett"
        Me.P_Gett.RoundCornerRadius = 8
        Me.P_Gett.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.P_Gett.SeparatorColor = System.Drawing.Color.Gray
        Me.P_Gett.Size = New System.Drawing.Size(182, 25)
        Me.P_Gett.TabIndex = 32
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Button2.Location = New System.Drawing.Point(46, 101)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(91, 26)
        Me.Button2.TabIndex = 108
        Me.Button2.Text = "Login"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'T_Gett_Pass
        '
        Me.T_Gett_Pass.AutoCompleteCustomSource = Nothing
        Me.T_Gett_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Gett_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Gett_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Gett_Pass.ButtonBorderSize = 0
        Me.T_Gett_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Gett_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Gett_Pass.ButtonVisible = False
        Me.T_Gett_Pass.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_Gett_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Gett_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Gett_Pass.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Gett_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_Gett_Pass.MaxLength = 32767
        Me.T_Gett_Pass.MultiLine = False
        Me.T_Gett_Pass.Name = "T_Gett_Pass"
        Me.T_Gett_Pass.ReadOnly = False
        Me.T_Gett_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_Gett_Pass.TabIndex = 107
        Me.T_Gett_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Gett_Pass.ToolTipButton = ""
        Me.T_Gett_Pass.ToolTipTextbox = "Password"
        Me.T_Gett_Pass.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Gett_Pass.UseSystemPasswordChar = False
        Me.T_Gett_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Gett_Pass.WaterMarkText = "Password..."
        '
        'T_Gett_User
        '
        Me.T_Gett_User.AutoCompleteCustomSource = Nothing
        Me.T_Gett_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Gett_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Gett_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Gett_User.ButtonBorderSize = 0
        Me.T_Gett_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Gett_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Gett_User.ButtonVisible = False
        Me.T_Gett_User.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_Gett_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Gett_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Gett_User.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Gett_User.Location = New System.Drawing.Point(7, 31)
        Me.T_Gett_User.MaxLength = 32767
        Me.T_Gett_User.MultiLine = False
        Me.T_Gett_User.Name = "T_Gett_User"
        Me.T_Gett_User.ReadOnly = False
        Me.T_Gett_User.Size = New System.Drawing.Size(168, 29)
        Me.T_Gett_User.TabIndex = 106
        Me.T_Gett_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Gett_User.ToolTipButton = ""
        Me.T_Gett_User.ToolTipTextbox = "Username"
        Me.T_Gett_User.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Gett_User.UseSystemPasswordChar = False
        Me.T_Gett_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Gett_User.WaterMarkText = "Username..."
        '
        'ExpandCollapsePanel1
        '
        Me.ExpandCollapsePanel1.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel1.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel1.BorderColor = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel1.Controls.Add(Me.Button4)
        Me.ExpandCollapsePanel1.Controls.Add(Me.TextboxButton1)
        Me.ExpandCollapsePanel1.Controls.Add(Me.TextboxButton2)
        Me.ExpandCollapsePanel1.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.ExpandCollapsePanel1.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel1.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel1.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel1.HeaderHasBackColor = True
        Me.ExpandCollapsePanel1.HeaderHotIcon = CType(resources.GetObject("ExpandCollapsePanel1.HeaderHotIcon"), System.Drawing.Image)
        Me.ExpandCollapsePanel1.HeaderIcon = My.Resources.Resources.TeraCloud_16
        Me.ExpandCollapsePanel1.HeaderText = "BlauCloud.de"
        Me.ExpandCollapsePanel1.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel1.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel1.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel1.IconExpand = CType(resources.GetObject("ExpandCollapsePanel1.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel1.Location = New System.Drawing.Point(191, 499)
        Me.ExpandCollapsePanel1.Name = "ExpandCollapsePanel1"
        Me.ExpandCollapsePanel1.RoundCornerRadius = 8
        Me.ExpandCollapsePanel1.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.ExpandCollapsePanel1.SeparatorColor = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel1.Size = New System.Drawing.Size(182, 136)
        Me.ExpandCollapsePanel1.TabIndex = 33
        Me.ExpandCollapsePanel1.Visible = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Button4.Location = New System.Drawing.Point(46, 101)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(91, 26)
        Me.Button4.TabIndex = 108
        Me.Button4.Text = "Login"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'TextboxButton1
        '
        Me.TextboxButton1.AutoCompleteCustomSource = Nothing
        Me.TextboxButton1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.TextboxButton1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.TextboxButton1.ButtonBorderColor = System.Drawing.Color.White
        Me.TextboxButton1.ButtonBorderSize = 0
        Me.TextboxButton1.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TextboxButton1.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TextboxButton1.ButtonVisible = False
        Me.TextboxButton1.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.TextboxButton1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextboxButton1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TextboxButton1.HoverButtonImage = My.Resources.Resources.linking_16
        Me.TextboxButton1.Location = New System.Drawing.Point(7, 66)
        Me.TextboxButton1.MaxLength = 32767
        Me.TextboxButton1.MultiLine = False
        Me.TextboxButton1.Name = "TextboxButton1"
        Me.TextboxButton1.ReadOnly = False
        Me.TextboxButton1.Size = New System.Drawing.Size(168, 29)
        Me.TextboxButton1.TabIndex = 107
        Me.TextboxButton1.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TextboxButton1.ToolTipButton = ""
        Me.TextboxButton1.ToolTipTextbox = "Password"
        Me.TextboxButton1.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.TextboxButton1.UseSystemPasswordChar = False
        Me.TextboxButton1.WaterMarkColor = System.Drawing.Color.Gray
        Me.TextboxButton1.WaterMarkText = "Password..."
        '
        'TextboxButton2
        '
        Me.TextboxButton2.AutoCompleteCustomSource = Nothing
        Me.TextboxButton2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.TextboxButton2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.TextboxButton2.ButtonBorderColor = System.Drawing.Color.White
        Me.TextboxButton2.ButtonBorderSize = 0
        Me.TextboxButton2.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TextboxButton2.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TextboxButton2.ButtonVisible = False
        Me.TextboxButton2.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.TextboxButton2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextboxButton2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TextboxButton2.HoverButtonImage = My.Resources.Resources.linking_16
        Me.TextboxButton2.Location = New System.Drawing.Point(7, 31)
        Me.TextboxButton2.MaxLength = 32767
        Me.TextboxButton2.MultiLine = False
        Me.TextboxButton2.Name = "TextboxButton2"
        Me.TextboxButton2.ReadOnly = False
        Me.TextboxButton2.Size = New System.Drawing.Size(168, 29)
        Me.TextboxButton2.TabIndex = 106
        Me.TextboxButton2.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TextboxButton2.ToolTipButton = ""
        Me.TextboxButton2.ToolTipTextbox = "Username"
        Me.TextboxButton2.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.TextboxButton2.UseSystemPasswordChar = False
        Me.TextboxButton2.WaterMarkColor = System.Drawing.Color.Gray
        Me.TextboxButton2.WaterMarkText = "Username..."
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage5.Controls.Add(Me.GroupBoxWithTitle1)
        Me.TabPage5.ImageIndex = 3
        Me.TabPage5.Location = New System.Drawing.Point(47, 4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(400, 491)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Notification"
        '
        'GroupBoxWithTitle1
        '
        Me.GroupBoxWithTitle1.BackColor = System.Drawing.Color.White
        Me.GroupBoxWithTitle1.Controls.Add(Me.CB_NotificationsEnabled)
        Me.GroupBoxWithTitle1.Controls.Add(Me.T_Duration)
        Me.GroupBoxWithTitle1.Controls.Add(Me.Label3)
        Me.GroupBoxWithTitle1.Controls.Add(Me.Label2)
        Me.GroupBoxWithTitle1.Controls.Add(Me.Label1)
        Me.GroupBoxWithTitle1.Controls.Add(Me.CoB_Direction)
        Me.GroupBoxWithTitle1.Controls.Add(Me.CoB_Animation)
        Me.GroupBoxWithTitle1.GroupboxBorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GroupBoxWithTitle1.Location = New System.Drawing.Point(20, 23)
        Me.GroupBoxWithTitle1.MinimumSize = New System.Drawing.Size(136, 50)
        Me.GroupBoxWithTitle1.Name = "GroupBoxWithTitle1"
        Me.GroupBoxWithTitle1.Padding = New System.Windows.Forms.Padding(5, 28, 5, 5)
        Me.GroupBoxWithTitle1.Size = New System.Drawing.Size(256, 196)
        Me.GroupBoxWithTitle1.TabIndex = 0
        Me.GroupBoxWithTitle1.Text = "Notifications Options"
        Me.GroupBoxWithTitle1.TitleboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GroupBoxWithTitle1.TitleboxBorderColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GroupBoxWithTitle1.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GroupBoxWithTitle1.TitleTextAlignment = System.Drawing.StringAlignment.Center
        Me.GroupBoxWithTitle1.TitleTextFont = New System.Drawing.Font("Tahoma", 9.0!)
        '
        'CB_NotificationsEnabled
        '
        Me.CB_NotificationsEnabled.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CB_NotificationsEnabled.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CB_NotificationsEnabled.Checked = False
        Me.CB_NotificationsEnabled.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.CB_NotificationsEnabled.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.CB_NotificationsEnabled.Location = New System.Drawing.Point(116, 44)
    End Sub

End Class
