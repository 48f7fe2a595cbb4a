Partial Class _Opations
    Inherits System.Windows.Forms.Form

#Region " Windows часть формы "

    '*************************************************************
    'NOTE: Метод  "InitializeComponentPart3" необходим для поддержки конструктора форм Windows ! 
    ' Внесенные изменения могут вызывать ошибки в конструкторе форм !!!
    '*************************************************************
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(_Opations))
        '
        'T_Pcloud_Pass
        '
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
        Me.P_Solnenex.Location = New System.Drawing.Point(191, 65)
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
        Me.T_Solnenex_User.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_Solnenex_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Solnenex_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Solnenex_User.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Solnenex_User.Location = New System.Drawing.Point(7, 31)
        Me.T_Solnenex_User.MaxLength = 32767
        Me.T_Solnenex_User.MultiLine = False
        Me.T_Solnenex_User.Name = "T_Solnenex_User"
        Me.T_Solnenex_User.ReadOnly = False
        Me.T_Solnenex_User.Size = New System.Drawing.Size(168, 29)
        Me.T_Solnenex_User.TabIndex = 94
        Me.T_Solnenex_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Solnenex_User.ToolTipButton = ""
        Me.T_Solnenex_User.ToolTipTextbox = "Username"
        Me.T_Solnenex_User.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Solnenex_User.UseSystemPasswordChar = False
        Me.T_Solnenex_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Solnenex_User.WaterMarkText = "Username..."
        '
        'P_Box
        '
        Me.P_Box.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_Box.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_Box.BorderColor = System.Drawing.Color.Gray
        Me.P_Box.Controls.Add(Me.B_Box)
        Me.P_Box.Controls.Add(Me.T_Box_Pass)
        Me.P_Box.Controls.Add(Me.T_Box_User)
        Me.P_Box.Expanded = False
        Me.P_Box.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_Box.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_Box.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_Box.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_Box.HeaderHasBackColor = True
        Me.P_Box.HeaderHotIcon = CType(resources.GetObject("P_Box.HeaderHotIcon"), System.Drawing.Image)
        Me.P_Box.HeaderIcon = My.Resources.Resources.box_16
        Me.P_Box.HeaderText = "Box.com"
        Me.P_Box.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_Box.IconCollapse = CType(resources.GetObject("P_Box.IconCollapse"), System.Drawing.Image)
        Me.P_Box.IconExpand = CType(resources.GetObject("P_Box.IconExpand"), System.Drawing.Image)
        Me.P_Box.Location = New System.Drawing.Point(3, 96)
        Me.P_Box.Name = "P_Box"
        Me.P_Box.RoundCornerRadius = 8
        Me.P_Box.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.P_Box.SeparatorColor = System.Drawing.Color.Gray
        Me.P_Box.Size = New System.Drawing.Size(182, 25)
        Me.P_Box.TabIndex = 6
        Me.P_Box.Text = "ExpandCollapsePanel7"
        '
        'B_Box
        '
        Me.B_Box.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Box.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Box.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Box.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_Box.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Box.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Box.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_Box.Location = New System.Drawing.Point(46, 101)
        Me.B_Box.Name = "B_Box"
        Me.B_Box.Size = New System.Drawing.Size(91, 26)
        Me.B_Box.TabIndex = 96
        Me.B_Box.Text = "Login"
        Me.B_Box.UseVisualStyleBackColor = False
        '
        'T_Box_Pass
        '
        Me.T_Box_Pass.AutoCompleteCustomSource = Nothing
        Me.T_Box_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Box_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Box_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Box_Pass.ButtonBorderSize = 0
        Me.T_Box_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Box_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Box_Pass.ButtonVisible = False
        Me.T_Box_Pass.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_Box_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Box_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Box_Pass.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Box_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_Box_Pass.MaxLength = 32767
        Me.T_Box_Pass.MultiLine = False
        Me.T_Box_Pass.Name = "T_Box_Pass"
        Me.T_Box_Pass.ReadOnly = False
        Me.T_Box_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_Box_Pass.TabIndex = 95
        Me.T_Box_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Box_Pass.ToolTipButton = ""
        Me.T_Box_Pass.ToolTipTextbox = "Password"
        Me.T_Box_Pass.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Box_Pass.UseSystemPasswordChar = False
        Me.T_Box_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Box_Pass.WaterMarkText = "Password..."
        '
        'T_Box_User
        '
        Me.T_Box_User.AutoCompleteCustomSource = Nothing
        Me.T_Box_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Box_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Box_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Box_User.ButtonBorderSize = 0
        Me.T_Box_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Box_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Box_User.ButtonVisible = False
        Me.T_Box_User.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_Box_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Box_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Box_User.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Box_User.Location = New System.Drawing.Point(7, 31)
        Me.T_Box_User.MaxLength = 32767
        Me.T_Box_User.MultiLine = False
        Me.T_Box_User.Name = "T_Box_User"
        Me.T_Box_User.ReadOnly = False
        Me.T_Box_User.Size = New System.Drawing.Size(168, 29)
        Me.T_Box_User.TabIndex = 94
        Me.T_Box_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Box_User.ToolTipButton = ""
        Me.T_Box_User.ToolTipTextbox = "Username"
        Me.T_Box_User.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Box_User.UseSystemPasswordChar = False
        Me.T_Box_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Box_User.WaterMarkText = "Username..."
        '
        'P_Koofr
        '
        Me.P_Koofr.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_Koofr.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_Koofr.BorderColor = System.Drawing.Color.Gray
        Me.P_Koofr.Controls.Add(Me.B_Koofr)
        Me.P_Koofr.Controls.Add(Me.T_Koofr_Pass)
        Me.P_Koofr.Controls.Add(Me.T_Koofr_User)
        Me.P_Koofr.Expanded = False
        Me.P_Koofr.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_Koofr.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_Koofr.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_Koofr.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_Koofr.HeaderHasBackColor = True
        Me.P_Koofr.HeaderHotIcon = CType(resources.GetObject("P_Koofr.HeaderHotIcon"), System.Drawing.Image)
        Me.P_Koofr.HeaderIcon = My.Resources.Resources.koofr_16
        Me.P_Koofr.HeaderText = "Koofr.com"
        Me.P_Koofr.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_Koofr.IconCollapse = CType(resources.GetObject("P_Koofr.IconCollapse"), System.Drawing.Image)
        Me.P_Koofr.IconExpand = CType(resources.GetObject("P_Koofr.IconExpand"), System.Drawing.Image)
        Me.P_Koofr.Location = New System.Drawing.Point(191, 96)
        Me.P_Koofr.Name = "P_Koofr"
        Me.P_Koofr.RoundCornerRadius = 8
        Me.P_Koofr.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.P_Koofr.SeparatorColor = System.Drawing.Color.Gray
        Me.P_Koofr.Size = New System.Drawing.Size(182, 25)
        Me.P_Koofr.TabIndex = 7
        Me.P_Koofr.Text = "ExpandCollapsePanel8"
        '
        'B_Koofr
        '
        Me.B_Koofr.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Koofr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Koofr.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Koofr.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_Koofr.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Koofr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Koofr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_Koofr.Location = New System.Drawing.Point(46, 101)
        Me.B_Koofr.Name = "B_Koofr"
        Me.B_Koofr.Size = New System.Drawing.Size(91, 26)
        Me.B_Koofr.TabIndex = 99
        Me.B_Koofr.Text = "Login"
        Me.B_Koofr.UseVisualStyleBackColor = False
        '
        'T_Koofr_Pass
        '
        Me.T_Koofr_Pass.AutoCompleteCustomSource = Nothing
        Me.T_Koofr_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Koofr_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Koofr_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Koofr_Pass.ButtonBorderSize = 0
        Me.T_Koofr_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Koofr_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Koofr_Pass.ButtonVisible = False
        Me.T_Koofr_Pass.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_Koofr_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Koofr_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Koofr_Pass.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Koofr_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_Koofr_Pass.MaxLength = 32767
        Me.T_Koofr_Pass.MultiLine = False
        Me.T_Koofr_Pass.Name = "T_Koofr_Pass"
        Me.T_Koofr_Pass.ReadOnly = False
        Me.T_Koofr_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_Koofr_Pass.TabIndex = 98
        Me.T_Koofr_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Koofr_Pass.ToolTipButton = ""
        Me.T_Koofr_Pass.ToolTipTextbox = "Password"
        Me.T_Koofr_Pass.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Koofr_Pass.UseSystemPasswordChar = False
        Me.T_Koofr_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Koofr_Pass.WaterMarkText = "Password..."
        '
        'T_Koofr_User
        '
        Me.T_Koofr_User.AutoCompleteCustomSource = Nothing
        Me.T_Koofr_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Koofr_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Koofr_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Koofr_User.ButtonBorderSize = 0
        Me.T_Koofr_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Koofr_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Koofr_User.ButtonVisible = False
        Me.T_Koofr_User.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_Koofr_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Koofr_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Koofr_User.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Koofr_User.Location = New System.Drawing.Point(7, 31)
        Me.T_Koofr_User.MaxLength = 32767
        Me.T_Koofr_User.MultiLine = False
        Me.T_Koofr_User.Name = "T_Koofr_User"
        Me.T_Koofr_User.ReadOnly = False
        Me.T_Koofr_User.Size = New System.Drawing.Size(168, 29)
        Me.T_Koofr_User.TabIndex = 97
        Me.T_Koofr_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Koofr_User.ToolTipButton = ""
        Me.T_Koofr_User.ToolTipTextbox = "Username"
        Me.T_Koofr_User.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Koofr_User.UseSystemPasswordChar = False
        Me.T_Koofr_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Koofr_User.WaterMarkText = "Username..."
        '
        'P_CloudMe
        '
        Me.P_CloudMe.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_CloudMe.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_CloudMe.BorderColor = System.Drawing.Color.Gray
        Me.P_CloudMe.Controls.Add(Me.B_CloudMe)
        Me.P_CloudMe.Controls.Add(Me.T_CloudMe_Pass)
        Me.P_CloudMe.Controls.Add(Me.T_CloudMe_User)
        Me.P_CloudMe.Expanded = False
        Me.P_CloudMe.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_CloudMe.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_CloudMe.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_CloudMe.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_CloudMe.HeaderHasBackColor = True
        Me.P_CloudMe.HeaderHotIcon = CType(resources.GetObject("P_CloudMe.HeaderHotIcon"), System.Drawing.Image)
        Me.P_CloudMe.HeaderIcon = My.Resources.Resources.CloudMe_16
        Me.P_CloudMe.HeaderText = "CloudMe.com"
        Me.P_CloudMe.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_CloudMe.IconCollapse = CType(resources.GetObject("P_CloudMe.IconCollapse"), System.Drawing.Image)
        Me.P_CloudMe.IconExpand = CType(resources.GetObject("P_CloudMe.IconExpand"), System.Drawing.Image)
        Me.P_CloudMe.Location = New System.Drawing.Point(3, 127)
        Me.P_CloudMe.Name = "P_CloudMe"
        Me.P_CloudMe.RoundCornerRadius = 8
        Me.P_CloudMe.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.P_CloudMe.SeparatorColor = System.Drawing.Color.Gray
        Me.P_CloudMe.Size = New System.Drawing.Size(182, 25)
        Me.P_CloudMe.TabIndex = 8
        '
        'B_CloudMe
        '
        Me.B_CloudMe.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_CloudMe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_CloudMe.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_CloudMe.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_CloudMe.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_CloudMe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_CloudMe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_CloudMe.Location = New System.Drawing.Point(46, 101)
        Me.B_CloudMe.Name = "B_CloudMe"
        Me.B_CloudMe.Size = New System.Drawing.Size(91, 26)
        Me.B_CloudMe.TabIndex = 102
        Me.B_CloudMe.Text = "Login"
        Me.B_CloudMe.UseVisualStyleBackColor = False
        '
        'T_CloudMe_Pass
        '
        Me.T_CloudMe_Pass.AutoCompleteCustomSource = Nothing
        Me.T_CloudMe_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_CloudMe_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_CloudMe_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_CloudMe_Pass.ButtonBorderSize = 0
        Me.T_CloudMe_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_CloudMe_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_CloudMe_Pass.ButtonVisible = False
        Me.T_CloudMe_Pass.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_CloudMe_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_CloudMe_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_CloudMe_Pass.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_CloudMe_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_CloudMe_Pass.MaxLength = 32767
        Me.T_CloudMe_Pass.MultiLine = False
        Me.T_CloudMe_Pass.Name = "T_CloudMe_Pass"
        Me.T_CloudMe_Pass.ReadOnly = False
        Me.T_CloudMe_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_CloudMe_Pass.TabIndex = 101
        Me.T_CloudMe_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_CloudMe_Pass.ToolTipButton = ""
        Me.T_CloudMe_Pass.ToolTipTextbox = "Password"
        Me.T_CloudMe_Pass.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_CloudMe_Pass.UseSystemPasswordChar = False
        Me.T_CloudMe_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_CloudMe_Pass.WaterMarkText = "Password..."
        '
        'T_CloudMe_User
        '
        Me.T_CloudMe_User.AutoCompleteCustomSource = Nothing
        Me.T_CloudMe_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_CloudMe_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_CloudMe_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_CloudMe_User.ButtonBorderSize = 0
        Me.T_CloudMe_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_CloudMe_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_CloudMe_User.ButtonVisible = False
        Me.T_CloudMe_User.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_CloudMe_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_CloudMe_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_CloudMe_User.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_CloudMe_User.Location = New System.Drawing.Point(7, 31)
        Me.T_CloudMe_User.MaxLength = 32767
        Me.T_CloudMe_User.MultiLine = False
        Me.T_CloudMe_User.Name = "T_CloudMe_User"
        Me.T_CloudMe_User.ReadOnly = False
        Me.T_CloudMe_User.Size = New System.Drawing.Size(168, 29)
        Me.T_CloudMe_User.TabIndex = 100
        Me.T_CloudMe_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_CloudMe_User.ToolTipButton = ""
        Me.T_CloudMe_User.ToolTipTextbox = "Username"
        Me.T_CloudMe_User.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_CloudMe_User.UseSystemPasswordChar = False
        Me.T_CloudMe_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_CloudMe_User.WaterMarkText = "Username..."
        '
        'P_4Shared
        '
        Me.P_4Shared.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_4Shared.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_4Shared.BorderColor = System.Drawing.Color.Gray
        Me.P_4Shared.Controls.Add(Me.B_4Shared)
        Me.P_4Shared.Controls.Add(Me.T_4Shared_Pass)
        Me.P_4Shared.Controls.Add(Me.T_4Shared_User)
        Me.P_4Shared.Expanded = False
        Me.P_4Shared.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_4Shared.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_4Shared.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_4Shared.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_4Shared.HeaderHasBackColor = True
        Me.P_4Shared.HeaderHotIcon = CType(resources.GetObject("P_4Shared.HeaderHotIcon"), System.Drawing.Image)
        Me.P_4Shared.HeaderIcon = My.Resources.Resources.forshared
        Me.P_4Shared.HeaderText = "4Shared.com"
        Me.P_4Shared.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_4Shared.IconCollapse = CType(resources.GetObject("P_4Shared.IconCollapse"), System.Drawing.Image)
        Me.P_4Shared.IconExpand = CType(resources.GetObject("P_4Shared.IconExpand"), System.Drawing.Image)
        Me.P_4Shared.Location = New System.Drawing.Point(191, 127)
        Me.P_4Shared.Name = "P_4Shared"
        Me.P_4Shared.RoundCornerRadius = 8
        Me.P_4Shared.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.P_4Shared.SeparatorColor = System.Drawing.Color.Gray
        Me.P_4Shared.Size = New System.Drawing.Size(182, 25)
        Me.P_4Shared.TabIndex = 9
        Me.P_4Shared.Text = "ExpandCollapsePanel1"
        '
        'B_4Shared
        '
        Me.B_4Shared.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_4Shared.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_4Shared.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_4Shared.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_4Shared.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_4Shared.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_4Shared.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_4Shared.Location = New System.Drawing.Point(46, 101)
        Me.B_4Shared.Name = "B_4Shared"
        Me.B_4Shared.Size = New System.Drawing.Size(91, 26)
        Me.B_4Shared.TabIndex = 105
        Me.B_4Shared.Text = "Login"
        Me.B_4Shared.UseVisualStyleBackColor = False
        '
        'T_4Shared_Pass
        '
        Me.T_4Shared_Pass.AutoCompleteCustomSource = Nothing
        Me.T_4Shared_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_4Shared_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_4Shared_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_4Shared_Pass.ButtonBorderSize = 0
        Me.T_4Shared_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_4Shared_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_4Shared_Pass.ButtonVisible = False
        Me.T_4Shared_Pass.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_4Shared_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_4Shared_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_4Shared_Pass.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_4Shared_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_4Shared_Pass.MaxLength = 32767
        Me.T_4Shared_Pass.MultiLine = False
        Me.T_4Shared_Pass.Name = "T_4Shared_Pass"
        Me.T_4Shared_Pass.ReadOnly = False
        Me.T_4Shared_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_4Shared_Pass.TabIndex = 104
        Me.T_4Shared_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_4Shared_Pass.ToolTipButton = ""
        Me.T_4Shared_Pass.ToolTipTextbox = "Password"
        Me.T_4Shared_Pass.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_4Shared_Pass.UseSystemPasswordChar = False
        Me.T_4Shared_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_4Shared_Pass.WaterMarkText = "Password..."
        '
        'T_4Shared_User
        '
        Me.T_4Shared_User.AutoCompleteCustomSource = Nothing
        Me.T_4Shared_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_4Shared_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_4Shared_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_4Shared_User.ButtonBorderSize = 0
        Me.T_4Shared_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_4Shared_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_4Shared_User.ButtonVisible = False
        Me.T_4Shared_User.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_4Shared_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_4Shared_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_4Shared_User.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_4Shared_User.Location = New System.Drawing.Point(7, 31)
        Me.T_4Shared_User.MaxLength = 32767
        Me.T_4Shared_User.MultiLine = False
        Me.T_4Shared_User.Name = "T_4Shared_User"
        Me.T_4Shared_User.ReadOnly = False
        Me.T_4Shared_User.Size = New System.Drawing.Size(168, 29)
        Me.T_4Shared_User.TabIndex = 103
        Me.T_4Shared_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_4Shared_User.ToolTipButton = ""
        Me.T_4Shared_User.ToolTipTextbox = "Username"
        Me.T_4Shared_User.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_4Shared_User.UseSystemPasswordChar = False
        Me.T_4Shared_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_4Shared_User.WaterMarkText = "Username..."
        '
        'P_SmartFile
        '
        Me.P_SmartFile.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_SmartFile.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_SmartFile.BorderColor = System.Drawing.Color.Gray
        Me.P_SmartFile.Controls.Add(Me.B_SmartFile)
        Me.P_SmartFile.Controls.Add(Me.T_SmartFile_Pass)
        Me.P_SmartFile.Controls.Add(Me.T_SmartFile_User)
        Me.P_SmartFile.Expanded = False
        Me.P_SmartFile.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_SmartFile.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_SmartFile.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_SmartFile.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_SmartFile.HeaderHasBackColor = True
        Me.P_SmartFile.HeaderHotIcon = CType(resources.GetObject("P_SmartFile.HeaderHotIcon"), System.Drawing.Image)
        Me.P_SmartFile.HeaderIcon = My.Resources.Resources.smartfile_16
        Me.P_SmartFile.HeaderText = "SmartFile.com"
        Me.P_SmartFile.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_SmartFile.IconCollapse = CType(resources.GetObject("P_SmartFile.IconCollapse"), System.Drawing.Image)
        Me.P_SmartFile.IconExpand = CType(resources.GetObject("P_SmartFile.IconExpand"), System.Drawing.Image)
        Me.P_SmartFile.Location = New System.Drawing.Point(3, 158)
        Me.P_SmartFile.Name = "P_SmartFile"
        Me.P_SmartFile.RoundCornerRadius = 8
        Me.P_SmartFile.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.P_SmartFile.SeparatorColor = System.Drawing.Color.Gray
        Me.P_SmartFile.Size = New System.Drawing.Size(182, 25)
        Me.P_SmartFile.TabIndex = 10
        Me.P_SmartFile.Text = "ExpandCollapsePanel10"
        '
        'B_SmartFile
        '
        Me.B_SmartFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_SmartFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_SmartFile.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_SmartFile.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_SmartFile.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_SmartFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_SmartFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_SmartFile.Location = New System.Drawing.Point(46, 101)
        Me.B_SmartFile.Name = "B_SmartFile"
        Me.B_SmartFile.Size = New System.Drawing.Size(91, 26)
        Me.B_SmartFile.TabIndex = 105
        Me.B_SmartFile.Text = "Login"
        Me.B_SmartFile.UseVisualStyleBackColor = False
        '
        'T_SmartFile_Pass
        '
        Me.T_SmartFile_Pass.AutoCompleteCustomSource = Nothing
        Me.T_SmartFile_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_SmartFile_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_SmartFile_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_SmartFile_Pass.ButtonBorderSize = 0
        Me.T_SmartFile_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_SmartFile_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_SmartFile_Pass.ButtonVisible = False
        Me.T_SmartFile_Pass.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_SmartFile_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_SmartFile_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_SmartFile_Pass.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_SmartFile_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_SmartFile_Pass.MaxLength = 32767
        Me.T_SmartFile_Pass.MultiLine = False
        Me.T_SmartFile_Pass.Name = "T_SmartFile_Pass"
        Me.T_SmartFile_Pass.ReadOnly = False
        Me.T_SmartFile_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_SmartFile_Pass.TabIndex = 104
        Me.T_SmartFile_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_SmartFile_Pass.ToolTipButton = ""
        Me.T_SmartFile_Pass.ToolTipTextbox = "Password"
        Me.T_SmartFile_Pass.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_SmartFile_Pass.UseSystemPasswordChar = False
        Me.T_SmartFile_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_SmartFile_Pass.WaterMarkText = "Password..."
        '
        'T_SmartFile_User
        '
        Me.T_SmartFile_User.AutoCompleteCustomSource = Nothing
        Me.T_SmartFile_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_SmartFile_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_SmartFile_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_SmartFile_User.ButtonBorderSize = 0
        Me.T_SmartFile_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_SmartFile_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_SmartFile_User.ButtonVisible = False
        Me.T_SmartFile_User.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_SmartFile_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_SmartFile_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_SmartFile_User.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_SmartFile_User.Location = New System.Drawing.Point(7, 31)
        Me.T_SmartFile_User.MaxLength = 32767
        Me.T_SmartFile_User.MultiLine = False
        Me.T_SmartFile_User.Name = "T_SmartFile_User"
        Me.T_SmartFile_User.ReadOnly = False
        Me.T_SmartFile_User.Size = New System.Drawing.Size(168, 29)
        Me.T_SmartFile_User.TabIndex = 103
        Me.T_SmartFile_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_SmartFile_User.ToolTipButton = ""
        Me.T_SmartFile_User.ToolTipTextbox = "Username"
        Me.T_SmartFile_User.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_SmartFile_User.UseSystemPasswordChar = False
        Me.T_SmartFile_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_SmartFile_User.WaterMarkText = "Username..."
        '
        'P_HiDrive
        '
        Me.P_HiDrive.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_HiDrive.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_HiDrive.BorderColor = System.Drawing.Color.Gray
        Me.P_HiDrive.Controls.Add(Me.B_HiDrive)
        Me.P_HiDrive.Controls.Add(Me.T_HiDrive_Pass)
        Me.P_HiDrive.Controls.Add(Me.T_HiDrive_User)
        Me.P_HiDrive.Expanded = False
        Me.P_HiDrive.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_HiDrive.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_HiDrive.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_HiDrive.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_HiDrive.HeaderHasBackColor = True
        Me.P_HiDrive.HeaderHotIcon = CType(resources.GetObject("P_HiDrive.HeaderHotIcon"), System.Drawing.Image)
        Me.P_HiDrive.HeaderIcon = My.Resources.Resources.hidrive_16
        Me.P_HiDrive.HeaderText = "HiDrive.com"
        Me.P_HiDrive.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_HiDrive.IconCollapse = CType(resources.GetObject("P_HiDrive.IconCollapse"), System.Drawing.Image)
        Me.P_HiDrive.IconExpand = CType(resources.GetObject("P_HiDrive.IconExpand"), System.Drawing.Image)
        Me.P_HiDrive.Location = New System.Drawing.Point(191, 158)
        Me.P_HiDrive.Name = "P_HiDrive"
        Me.P_HiDrive.RoundCornerRadius = 8
        Me.P_HiDrive.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.P_HiDrive.SeparatorColor = System.Drawing.Color.Gray
        Me.P_HiDrive.Size = New System.Drawing.Size(182, 25)
        Me.P_HiDrive.TabIndex = 11
        '
        'B_HiDrive
        '
        Me.B_HiDrive.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_HiDrive.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_HiDrive.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_HiDrive.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_HiDrive.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_HiDrive.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_HiDrive.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_HiDrive.Location = New System.Drawing.Point(46, 101)
        Me.B_HiDrive.Name = "B_HiDrive"
        Me.B_HiDrive.Size = New System.Drawing.Size(91, 26)
        Me.B_HiDrive.TabIndex = 108
        Me.B_HiDrive.Text = "Login"
        Me.B_HiDrive.UseVisualStyleBackColor = False
        '
        'T_HiDrive_Pass
        '
        Me.T_HiDrive_Pass.AutoCompleteCustomSource = Nothing
        Me.T_HiDrive_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_HiDrive_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_HiDrive_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_HiDrive_Pass.ButtonBorderSize = 0
        Me.T_HiDrive_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_HiDrive_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_HiDrive_Pass.ButtonVisible = False
        Me.T_HiDrive_Pass.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_HiDrive_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_HiDrive_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_HiDrive_Pass.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_HiDrive_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_HiDrive_Pass.MaxLength = 32767
        Me.T_HiDrive_Pass.MultiLine = False
        Me.T_HiDrive_Pass.Name = "T_HiDrive_Pass"
        Me.T_HiDrive_Pass.ReadOnly = False
        Me.T_HiDrive_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_HiDrive_Pass.TabIndex = 107
        Me.T_HiDrive_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_HiDrive_Pass.ToolTipButton = ""
        Me.T_HiDrive_Pass.ToolTipTextbox = "Password"
        Me.T_HiDrive_Pass.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_HiDrive_Pass.UseSystemPasswordChar = False
        Me.T_HiDrive_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_HiDrive_Pass.WaterMarkText = "Password..."
        '
        'T_HiDrive_User
        '
        Me.T_HiDrive_User.AutoCompleteCustomSource = Nothing
        Me.T_HiDrive_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_HiDrive_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_HiDrive_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_HiDrive_User.ButtonBorderSize = 0
        Me.T_HiDrive_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_HiDrive_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_HiDrive_User.ButtonVisible = False
        Me.T_HiDrive_User.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_HiDrive_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_HiDrive_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_HiDrive_User.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_HiDrive_User.Location = New System.Drawing.Point(7, 31)
        Me.T_HiDrive_User.MaxLength = 32767
        Me.T_HiDrive_User.MultiLine = False
        Me.T_HiDrive_User.Name = "T_HiDrive_User"
        Me.T_HiDrive_User.ReadOnly = False
        Me.T_HiDrive_User.Size = New System.Drawing.Size(168, 29)
        Me.T_HiDrive_User.TabIndex = 106
        Me.T_HiDrive_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_HiDrive_User.ToolTipButton = ""
        Me.T_HiDrive_User.ToolTipTextbox = "Username"
        Me.T_HiDrive_User.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_HiDrive_User.UseSystemPasswordChar = False
        Me.T_HiDrive_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_HiDrive_User.WaterMarkText = "Username..."

    End Sub

#End Region

End Class
