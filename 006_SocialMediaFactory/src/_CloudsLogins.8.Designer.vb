Imports RenneLin.Panel

Partial Class _CloudsLogins
    Inherits System.Windows.Forms.Form

    Friend WithEvents B_Save_Login_DETAILS As System.Windows.Forms.Button
    Friend WithEvents L_versionA As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(_CloudsLogins))
        Me.B_Save_Login_DETAILS = New System.Windows.Forms.Button()
        Me.L_versionA = New System.Windows.Forms.Label()
        '
        'L_versionA
        '
        Me.L_versionA.AutoSize = True
        Me.L_versionA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_versionA.ForeColor = System.Drawing.Color.Gray
        Me.L_versionA.Location = New System.Drawing.Point(190, 9)
        Me.L_versionA.Name = "L_versionA"
        Me.L_versionA.Size = New System.Drawing.Size(0, 13)
        Me.L_versionA.TabIndex = 3
        Me.P_TITLE.Controls.Add(Me.L_versionA)
        Me.T_AllwayCloud_User.ButtonBorderSize = 0
        Me.T_AllwayCloud_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_AllwayCloud_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_AllwayCloud_User.ButtonVisible = False
        Me.T_AllwayCloud_User.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_AllwayCloud_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_AllwayCloud_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_AllwayCloud_User.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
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
        Me.T_AllwayCloud_User.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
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
        Me.P_AllSync.HeaderIcon = Global.SocialMedia_Factory.My.Resources.Resources.AllSync_16
        Me.P_AllSync.HeaderText = "AllSync.de"
        Me.P_AllSync.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_AllSync.IconCollapse = CType(resources.GetObject("P_AllSync.IconCollapse"), System.Drawing.Image)
        Me.P_AllSync.IconExpand = CType(resources.GetObject("P_AllSync.IconExpand"), System.Drawing.Image)
        Me.P_AllSync.Location = New System.Drawing.Point(3, 300)
        Me.P_AllSync.Name = "P_AllSync"
        Me.P_AllSync.RoundCornerRadius = 8
        Me.P_AllSync.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.Top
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
        Me.T_AllSync_Pass.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_AllSync_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_AllSync_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_AllSync_Pass.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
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
        Me.T_AllSync_Pass.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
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
        Me.T_AllSync_User.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_AllSync_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_AllSync_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_AllSync_User.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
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
        Me.T_AllSync_User.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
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
        Me.P_UpThere.HeaderIcon = Global.SocialMedia_Factory.My.Resources.Resources.UpThere_16
        Me.P_UpThere.HeaderText = "UpThere.com"
        Me.P_UpThere.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_UpThere.IconCollapse = CType(resources.GetObject("P_UpThere.IconCollapse"), System.Drawing.Image)
        Me.P_UpThere.IconExpand = CType(resources.GetObject("P_UpThere.IconExpand"), System.Drawing.Image)
        Me.P_UpThere.Location = New System.Drawing.Point(191, 300)
        Me.P_UpThere.Name = "P_UpThere"
        Me.P_UpThere.RoundCornerRadius = 8
        Me.P_UpThere.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.Top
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
        Me.T_UpThere_Pass.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_UpThere_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_UpThere_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_UpThere_Pass.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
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
        Me.T_UpThere_Pass.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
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
        Me.T_UpThere_User.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_UpThere_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_UpThere_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_UpThere_User.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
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
        Me.T_UpThere_User.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_UpThere_User.UseSystemPasswordChar = False
        Me.T_UpThere_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_UpThere_User.WaterMarkText = "Username..."
        '
        'ExpandCollapsePanel3
        '
        Me.ExpandCollapsePanel3.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel3.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel3.BorderColor = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel3.Controls.Add(Me.Button3)
        Me.ExpandCollapsePanel3.Controls.Add(Me.TextboxButton6)
        Me.ExpandCollapsePanel3.Controls.Add(Me.TextboxButton5)
        Me.ExpandCollapsePanel3.Expanded = False
        Me.ExpandCollapsePanel3.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.ExpandCollapsePanel3.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel3.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel3.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel3.HeaderHasBackColor = True
        Me.ExpandCollapsePanel3.HeaderHotIcon = CType(resources.GetObject("ExpandCollapsePanel3.HeaderHotIcon"), System.Drawing.Image)
        Me.ExpandCollapsePanel3.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel3.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel3.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel3.IconExpand = CType(resources.GetObject("ExpandCollapsePanel3.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel3.Location = New System.Drawing.Point(379, 300)
        Me.ExpandCollapsePanel3.Name = "ExpandCollapsePanel3"
        Me.ExpandCollapsePanel3.RoundCornerRadius = 8
        Me.ExpandCollapsePanel3.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.Top
        Me.ExpandCollapsePanel3.SeparatorColor = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel3.Size = New System.Drawing.Size(182, 25)
        Me.ExpandCollapsePanel3.TabIndex = 30
        Me.ExpandCollapsePanel3.Text = "ExpandCollapsePanel3"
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
        'TextboxButton6
        '
        Me.TextboxButton6.AutoCompleteCustomSource = Nothing
        Me.TextboxButton6.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.TextboxButton6.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.TextboxButton6.ButtonBorderColor = System.Drawing.Color.White
        Me.TextboxButton6.ButtonBorderSize = 0
        Me.TextboxButton6.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TextboxButton6.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TextboxButton6.ButtonVisible = False
        Me.TextboxButton6.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.TextboxButton6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextboxButton6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TextboxButton6.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.TextboxButton6.Location = New System.Drawing.Point(7, 66)
        Me.TextboxButton6.MaxLength = 32767
        Me.TextboxButton6.MultiLine = False
        Me.TextboxButton6.Name = "TextboxButton6"
        Me.TextboxButton6.ReadOnly = False
        Me.TextboxButton6.Size = New System.Drawing.Size(168, 29)
        Me.TextboxButton6.TabIndex = 107
        Me.TextboxButton6.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TextboxButton6.ToolTipButton = ""
        Me.TextboxButton6.ToolTipTextbox = "Password"
        Me.TextboxButton6.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.TextboxButton6.UseSystemPasswordChar = False
        Me.TextboxButton6.WaterMarkColor = System.Drawing.Color.Gray
        Me.TextboxButton6.WaterMarkText = "Password..."
        '
        'TextboxButton5
        '
        Me.TextboxButton5.AutoCompleteCustomSource = Nothing
        Me.TextboxButton5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.TextboxButton5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.TextboxButton5.ButtonBorderColor = System.Drawing.Color.White
        Me.TextboxButton5.ButtonBorderSize = 0
        Me.TextboxButton5.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TextboxButton5.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TextboxButton5.ButtonVisible = False
        Me.TextboxButton5.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.TextboxButton5.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextboxButton5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TextboxButton5.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.TextboxButton5.Location = New System.Drawing.Point(7, 31)
        Me.TextboxButton5.MaxLength = 32767
        Me.TextboxButton5.MultiLine = False
        Me.TextboxButton5.Name = "TextboxButton5"
        Me.TextboxButton5.ReadOnly = False
        Me.TextboxButton5.Size = New System.Drawing.Size(168, 29)
        Me.TextboxButton5.TabIndex = 106
        Me.TextboxButton5.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TextboxButton5.ToolTipButton = ""
        Me.TextboxButton5.ToolTipTextbox = "Username"
        Me.TextboxButton5.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.TextboxButton5.UseSystemPasswordChar = False
        Me.TextboxButton5.WaterMarkColor = System.Drawing.Color.Gray
        Me.TextboxButton5.WaterMarkText = "Username..."
        '
        'ExpandCollapsePanel1
        '
        Me.ExpandCollapsePanel1.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel1.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel1.BorderColor = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel1.Controls.Add(Me.Button1)
        Me.ExpandCollapsePanel1.Controls.Add(Me.TextboxButton2)
        Me.ExpandCollapsePanel1.Controls.Add(Me.TextboxButton1)
        Me.ExpandCollapsePanel1.Expanded = False
        Me.ExpandCollapsePanel1.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.ExpandCollapsePanel1.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel1.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel1.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel1.HeaderHasBackColor = True
        Me.ExpandCollapsePanel1.HeaderHotIcon = CType(resources.GetObject("ExpandCollapsePanel1.HeaderHotIcon"), System.Drawing.Image)
        Me.ExpandCollapsePanel1.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel1.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel1.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel1.IconExpand = CType(resources.GetObject("ExpandCollapsePanel1.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel1.Location = New System.Drawing.Point(567, 300)
        Me.ExpandCollapsePanel1.Name = "ExpandCollapsePanel1"
        Me.ExpandCollapsePanel1.RoundCornerRadius = 8
        Me.ExpandCollapsePanel1.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.Top
        Me.ExpandCollapsePanel1.SeparatorColor = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel1.Size = New System.Drawing.Size(182, 25)
        Me.ExpandCollapsePanel1.TabIndex = 31
        Me.ExpandCollapsePanel1.Text = "ExpandCollapsePanel1"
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
        Me.Button1.Location = New System.Drawing.Point(46, 101)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(91, 26)
        Me.Button1.TabIndex = 108
        Me.Button1.Text = "Login"
        Me.Button1.UseVisualStyleBackColor = False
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
        Me.TextboxButton2.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.TextboxButton2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextboxButton2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TextboxButton2.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.TextboxButton2.Location = New System.Drawing.Point(7, 66)
        Me.TextboxButton2.MaxLength = 32767
        Me.TextboxButton2.MultiLine = False
        Me.TextboxButton2.Name = "TextboxButton2"
        Me.TextboxButton2.ReadOnly = False
        Me.TextboxButton2.Size = New System.Drawing.Size(168, 29)
        Me.TextboxButton2.TabIndex = 107
        Me.TextboxButton2.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TextboxButton2.ToolTipButton = ""
        Me.TextboxButton2.ToolTipTextbox = "Password"
        Me.TextboxButton2.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.TextboxButton2.UseSystemPasswordChar = False
        Me.TextboxButton2.WaterMarkColor = System.Drawing.Color.Gray
        Me.TextboxButton2.WaterMarkText = "Password..."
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
        Me.TextboxButton1.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.TextboxButton1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TextboxButton1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.TextboxButton1.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.TextboxButton1.Location = New System.Drawing.Point(7, 31)
        Me.TextboxButton1.MaxLength = 32767
        Me.TextboxButton1.MultiLine = False
        Me.TextboxButton1.Name = "TextboxButton1"
        Me.TextboxButton1.ReadOnly = False
        Me.TextboxButton1.Size = New System.Drawing.Size(168, 29)
        Me.TextboxButton1.TabIndex = 106
        Me.TextboxButton1.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.TextboxButton1.ToolTipButton = ""
        Me.TextboxButton1.ToolTipTextbox = "Username"
        Me.TextboxButton1.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.TextboxButton1.UseSystemPasswordChar = False
        Me.TextboxButton1.WaterMarkColor = System.Drawing.Color.Gray
        Me.TextboxButton1.WaterMarkText = "Username..."
        '
        '
        'B_Save_Login_DETAILS
        '
        Me.B_Save_Login_DETAILS.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Save_Login_DETAILS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Save_Login_DETAILS.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Save_Login_DETAILS.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_Save_Login_DETAILS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Save_Login_DETAILS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Save_Login_DETAILS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_Save_Login_DETAILS.Location = New System.Drawing.Point(3, 331)
        Me.B_Save_Login_DETAILS.Name = "B_Save_Login_DETAILS"
        Me.B_Save_Login_DETAILS.Size = New System.Drawing.Size(182, 26)
        Me.B_Save_Login_DETAILS.TabIndex = 32
        Me.B_Save_Login_DETAILS.Text = "Save Logins"
        Me.B_Save_Login_DETAILS.UseVisualStyleBackColor = False
        Me.FlowLayoutPanel1.Controls.Add(Me.B_Save_Login_DETAILS)
        '
        '_CloudsLogins
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Button_close
        Me.ClientSize = New System.Drawing.Size(775, 481)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.P_TITLE)
        Me.Controls.Add(Me.P_d)
        Me.Controls.Add(Me.P_u)
        Me.Controls.Add(Me.P_r)
        Me.Controls.Add(Me.P_l)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "_CloudsLogins"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Clouds Login"
        Me.P_TITLE.ResumeLayout(False)
        Me.P_TITLE.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.P_Dropbox.ResumeLayout(False)
        Me.P_Mediafire.ResumeLayout(False)
        Me.P_Yandex.ResumeLayout(False)
        Me.P_Zoho.ResumeLayout(False)
        Me.P_pCloud.ResumeLayout(False)
        Me.P_Solnenex.ResumeLayout(False)
        Me.P_Box.ResumeLayout(False)
        Me.P_Koofr.ResumeLayout(False)
        Me.P_CloudMe.ResumeLayout(False)
        Me.P_4Shared.ResumeLayout(False)
        Me.P_SmartFile.ResumeLayout(False)
        Me.P_HiDrive.ResumeLayout(False)
        Me.P_DriveOnWeb.ResumeLayout(False)
        Me.P_PowerFolder.ResumeLayout(False)
        Me.P_OpenDrive.ResumeLayout(False)
        Me.P_OwnDrive.ResumeLayout(False)
        Me.P_MagentaCLOUD.ResumeLayout(False)
        Me.P_StorageMadeEasy.ResumeLayout(False)
        Me.P_MyDrive.ResumeLayout(False)
        Me.P_SwissDisk.ResumeLayout(False)
        Me.P_Woelkli.ResumeLayout(False)
        Me.P_Zaclys.ResumeLayout(False)
        Me.P_oCloud.ResumeLayout(False)
        Me.P_Filesfm.ResumeLayout(False)
        Me.P_PicturePush.ResumeLayout(False)
        Me.P_TeraCloud.ResumeLayout(False)
        Me.P_Cloudinary.ResumeLayout(False)
        Me.P_AllwayCloud.ResumeLayout(False)
        Me.P_AllSync.ResumeLayout(False)
        Me.P_UpThere.ResumeLayout(False)
        Me.ExpandCollapsePanel3.ResumeLayout(False)
        Me.ExpandCollapsePanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
