Imports RenneLin.Panel

Partial Class _CloudsLogins
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(_CloudsLogins))
        '
        'T_Solnenex_User
        '
        Me.T_Solnenex_User.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_Solnenex_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Solnenex_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Solnenex_User.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_Solnenex_User.Location = New System.Drawing.Point(7, 31)
        Me.T_Solnenex_User.MaxLength = 32767
        Me.T_Solnenex_User.MultiLine = False
        Me.T_Solnenex_User.Name = "T_Solnenex_User"
        Me.T_Solnenex_User.ReadOnly = False
        Me.T_Solnenex_User.Size = New System.Drawing.Size(168, 29)
        Me.T_Solnenex_User.TabIndex = 106
        Me.T_Solnenex_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Solnenex_User.ToolTipButton = ""
        Me.T_Solnenex_User.ToolTipTextbox = "Username"
        Me.T_Solnenex_User.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_Solnenex_User.UseSystemPasswordChar = False
        Me.T_Solnenex_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Solnenex_User.WaterMarkText = "Username..."
        '
        Me.B_PowerFolder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_PowerFolder.Location = New System.Drawing.Point(46, 101)
        Me.B_PowerFolder.Name = "B_PowerFolder"
        Me.B_PowerFolder.Size = New System.Drawing.Size(91, 26)
        Me.B_PowerFolder.TabIndex = 108
        Me.B_PowerFolder.Text = "Login"
        Me.B_PowerFolder.UseVisualStyleBackColor = False
        '
        'T_PowerFolder_Pass
        '
        Me.T_PowerFolder_Pass.AutoCompleteCustomSource = Nothing
        Me.T_PowerFolder_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_PowerFolder_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_PowerFolder_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_PowerFolder_Pass.ButtonBorderSize = 0
        Me.T_PowerFolder_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_PowerFolder_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_PowerFolder_Pass.ButtonVisible = False
        Me.T_PowerFolder_Pass.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_PowerFolder_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_PowerFolder_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_PowerFolder_Pass.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_PowerFolder_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_PowerFolder_Pass.MaxLength = 32767
        Me.T_PowerFolder_Pass.MultiLine = False
        Me.T_PowerFolder_Pass.Name = "T_PowerFolder_Pass"
        Me.T_PowerFolder_Pass.ReadOnly = False
        Me.T_PowerFolder_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_PowerFolder_Pass.TabIndex = 107
        Me.T_PowerFolder_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_PowerFolder_Pass.ToolTipButton = ""
        Me.T_PowerFolder_Pass.ToolTipTextbox = "Password"
        Me.T_PowerFolder_Pass.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_PowerFolder_Pass.UseSystemPasswordChar = False
        Me.T_PowerFolder_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_PowerFolder_Pass.WaterMarkText = "Password..."
        '
        'T_PowerFolder_User
        '
        Me.T_PowerFolder_User.AutoCompleteCustomSource = Nothing
        Me.T_PowerFolder_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_PowerFolder_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_PowerFolder_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_PowerFolder_User.ButtonBorderSize = 0
        Me.T_PowerFolder_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_PowerFolder_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_PowerFolder_User.ButtonVisible = False
        Me.T_PowerFolder_User.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_PowerFolder_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_PowerFolder_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_PowerFolder_User.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_PowerFolder_User.Location = New System.Drawing.Point(7, 31)
        Me.T_PowerFolder_User.MaxLength = 32767
        Me.T_PowerFolder_User.MultiLine = False
        Me.T_PowerFolder_User.Name = "T_PowerFolder_User"
        Me.T_PowerFolder_User.ReadOnly = False
        Me.T_PowerFolder_User.Size = New System.Drawing.Size(168, 29)
        Me.T_PowerFolder_User.TabIndex = 106
        Me.T_PowerFolder_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_PowerFolder_User.ToolTipButton = ""
        Me.T_PowerFolder_User.ToolTipTextbox = "Username"
        Me.T_PowerFolder_User.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_PowerFolder_User.UseSystemPasswordChar = False
        Me.T_PowerFolder_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_PowerFolder_User.WaterMarkText = "Username..."
        '
        'P_OpenDrive
        '
        Me.P_OpenDrive.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_OpenDrive.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_OpenDrive.BorderColor = System.Drawing.Color.Gray
        Me.P_OpenDrive.Controls.Add(Me.B_OpenDrive)
        Me.P_OpenDrive.Controls.Add(Me.T_OpenDrive_Pass)
        Me.P_OpenDrive.Controls.Add(Me.T_OpenDrive_User)
        Me.P_OpenDrive.Expanded = False
        Me.P_OpenDrive.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_OpenDrive.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_OpenDrive.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_OpenDrive.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_OpenDrive.HeaderHasBackColor = True
        Me.P_OpenDrive.HeaderHotIcon = CType(resources.GetObject("P_OpenDrive.HeaderHotIcon"), System.Drawing.Image)
        Me.P_OpenDrive.HeaderIcon = Global.SocialMedia_Factory.My.Resources.Resources.OpenDrive_16
        Me.P_OpenDrive.HeaderText = "OpenDrive.com"
        Me.P_OpenDrive.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_OpenDrive.IconCollapse = CType(resources.GetObject("P_OpenDrive.IconCollapse"), System.Drawing.Image)
        Me.P_OpenDrive.IconExpand = CType(resources.GetObject("P_OpenDrive.IconExpand"), System.Drawing.Image)
        Me.P_OpenDrive.Location = New System.Drawing.Point(379, 176)
        Me.P_OpenDrive.Name = "P_OpenDrive"
        Me.P_OpenDrive.RoundCornerRadius = 8
        Me.P_OpenDrive.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All_Corners_Round
        Me.P_OpenDrive.SeparatorColor = System.Drawing.Color.Gray
        Me.P_OpenDrive.Size = New System.Drawing.Size(182, 25)
        Me.P_OpenDrive.TabIndex = 14
        '
        'B_OpenDrive
        '
        Me.B_OpenDrive.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_OpenDrive.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_OpenDrive.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_OpenDrive.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_OpenDrive.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_OpenDrive.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_OpenDrive.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_OpenDrive.Location = New System.Drawing.Point(46, 101)
        Me.B_OpenDrive.Name = "B_OpenDrive"
        Me.B_OpenDrive.Size = New System.Drawing.Size(91, 26)
        Me.B_OpenDrive.TabIndex = 108
        Me.B_OpenDrive.Text = "Login"
        Me.B_OpenDrive.UseVisualStyleBackColor = False
        '
        'T_OpenDrive_Pass
        '
        Me.T_OpenDrive_Pass.AutoCompleteCustomSource = Nothing
        Me.T_OpenDrive_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_OpenDrive_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_OpenDrive_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_OpenDrive_Pass.ButtonBorderSize = 0
        Me.T_OpenDrive_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_OpenDrive_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_OpenDrive_Pass.ButtonVisible = False
        Me.T_OpenDrive_Pass.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_OpenDrive_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_OpenDrive_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_OpenDrive_Pass.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_OpenDrive_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_OpenDrive_Pass.MaxLength = 32767
        Me.T_OpenDrive_Pass.MultiLine = False
        Me.T_OpenDrive_Pass.Name = "T_OpenDrive_Pass"
        Me.T_OpenDrive_Pass.ReadOnly = False
        Me.T_OpenDrive_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_OpenDrive_Pass.TabIndex = 107
        Me.T_OpenDrive_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_OpenDrive_Pass.ToolTipButton = ""
        Me.T_OpenDrive_Pass.ToolTipTextbox = "Password"
        Me.T_OpenDrive_Pass.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_OpenDrive_Pass.UseSystemPasswordChar = False
        Me.T_OpenDrive_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_OpenDrive_Pass.WaterMarkText = "Password..."
        '
        'T_OpenDrive_User
        '
        Me.T_OpenDrive_User.AutoCompleteCustomSource = Nothing
        Me.T_OpenDrive_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_OpenDrive_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_OpenDrive_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_OpenDrive_User.ButtonBorderSize = 0
        Me.T_OpenDrive_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_OpenDrive_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_OpenDrive_User.ButtonVisible = False
        Me.T_OpenDrive_User.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_OpenDrive_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_OpenDrive_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_OpenDrive_User.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_OpenDrive_User.Location = New System.Drawing.Point(7, 31)
        Me.T_OpenDrive_User.MaxLength = 32767
        Me.T_OpenDrive_User.MultiLine = False
        Me.T_OpenDrive_User.Name = "T_OpenDrive_User"
        Me.T_OpenDrive_User.ReadOnly = False
        Me.T_OpenDrive_User.Size = New System.Drawing.Size(168, 29)
        Me.T_OpenDrive_User.TabIndex = 106
        Me.T_OpenDrive_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_OpenDrive_User.ToolTipButton = ""
        Me.T_OpenDrive_User.ToolTipTextbox = "Username"
        Me.T_OpenDrive_User.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_OpenDrive_User.UseSystemPasswordChar = False
        Me.T_OpenDrive_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_OpenDrive_User.WaterMarkText = "Username..."
        '
        'P_OwnDrive
        '
        Me.P_OwnDrive.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_OwnDrive.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_OwnDrive.BorderColor = System.Drawing.Color.Gray
        Me.P_OwnDrive.Controls.Add(Me.B_OwnDrive)
        Me.P_OwnDrive.Controls.Add(Me.T_OwnDrive_Pass)
        Me.P_OwnDrive.Controls.Add(Me.T_OwnDrive_User)
        Me.P_OwnDrive.Expanded = False
        Me.P_OwnDrive.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_OwnDrive.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_OwnDrive.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_OwnDrive.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_OwnDrive.HeaderHasBackColor = True
        Me.P_OwnDrive.HeaderHotIcon = CType(resources.GetObject("P_OwnDrive.HeaderHotIcon"), System.Drawing.Image)
        Me.P_OwnDrive.HeaderIcon = Global.SocialMedia_Factory.My.Resources.Resources.OwnDrive_16
        Me.P_OwnDrive.HeaderText = "OwnDrive.com"
        Me.P_OwnDrive.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_OwnDrive.IconCollapse = CType(resources.GetObject("P_OwnDrive.IconCollapse"), System.Drawing.Image)
        Me.P_OwnDrive.IconExpand = CType(resources.GetObject("P_OwnDrive.IconExpand"), System.Drawing.Image)
        Me.P_OwnDrive.Location = New System.Drawing.Point(567, 176)
        Me.P_OwnDrive.Name = "P_OwnDrive"
        Me.P_OwnDrive.RoundCornerRadius = 8
        Me.P_OwnDrive.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All_Corners_Round
        Me.P_OwnDrive.SeparatorColor = System.Drawing.Color.Gray
        Me.P_OwnDrive.Size = New System.Drawing.Size(182, 25)
        Me.P_OwnDrive.TabIndex = 15
        '
        'B_OwnDrive
        '
        Me.B_OwnDrive.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_OwnDrive.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_OwnDrive.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_OwnDrive.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_OwnDrive.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_OwnDrive.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_OwnDrive.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_OwnDrive.Location = New System.Drawing.Point(46, 101)
        Me.B_OwnDrive.Name = "B_OwnDrive"
        Me.B_OwnDrive.Size = New System.Drawing.Size(91, 26)
        Me.B_OwnDrive.TabIndex = 108
        Me.B_OwnDrive.Text = "Login"
        Me.B_OwnDrive.UseVisualStyleBackColor = False
        '
        'T_OwnDrive_Pass
        '
        Me.T_OwnDrive_Pass.AutoCompleteCustomSource = Nothing
        Me.T_OwnDrive_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_OwnDrive_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_OwnDrive_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_OwnDrive_Pass.ButtonBorderSize = 0
        Me.T_OwnDrive_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_OwnDrive_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_OwnDrive_Pass.ButtonVisible = False
        Me.T_OwnDrive_Pass.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_OwnDrive_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_OwnDrive_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_OwnDrive_Pass.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_OwnDrive_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_OwnDrive_Pass.MaxLength = 32767
        Me.T_OwnDrive_Pass.MultiLine = False
        Me.T_OwnDrive_Pass.Name = "T_OwnDrive_Pass"
        Me.T_OwnDrive_Pass.ReadOnly = False
        Me.T_OwnDrive_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_OwnDrive_Pass.TabIndex = 107
        Me.T_OwnDrive_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_OwnDrive_Pass.ToolTipButton = ""
        Me.T_OwnDrive_Pass.ToolTipTextbox = "Password"
        Me.T_OwnDrive_Pass.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_OwnDrive_Pass.UseSystemPasswordChar = False
        Me.T_OwnDrive_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_OwnDrive_Pass.WaterMarkText = "Password..."
        '
        'T_OwnDrive_User
        '
        Me.T_OwnDrive_User.AutoCompleteCustomSource = Nothing
        Me.T_OwnDrive_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_OwnDrive_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_OwnDrive_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_OwnDrive_User.ButtonBorderSize = 0
        Me.T_OwnDrive_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_OwnDrive_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_OwnDrive_User.ButtonVisible = False
        Me.T_OwnDrive_User.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_OwnDrive_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_OwnDrive_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_OwnDrive_User.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_OwnDrive_User.Location = New System.Drawing.Point(7, 31)
        Me.T_OwnDrive_User.MaxLength = 32767
        Me.T_OwnDrive_User.MultiLine = False
        Me.T_OwnDrive_User.Name = "T_OwnDrive_User"
        Me.T_OwnDrive_User.ReadOnly = False
        Me.T_OwnDrive_User.Size = New System.Drawing.Size(168, 29)
        Me.T_OwnDrive_User.TabIndex = 106
        Me.T_OwnDrive_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_OwnDrive_User.ToolTipButton = ""
        Me.T_OwnDrive_User.ToolTipTextbox = "Username"
        Me.T_OwnDrive_User.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_OwnDrive_User.UseSystemPasswordChar = False
        Me.T_OwnDrive_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_OwnDrive_User.WaterMarkText = "Username..."
        '
        'P_MagentaCLOUD
        '
        Me.P_MagentaCLOUD.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_MagentaCLOUD.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_MagentaCLOUD.BorderColor = System.Drawing.Color.Gray
        Me.P_MagentaCLOUD.Controls.Add(Me.B_MagentaCLOUD)
        Me.P_MagentaCLOUD.Controls.Add(Me.T_MagentaCLOUD_Pass)
        Me.P_MagentaCLOUD.Controls.Add(Me.T_MagentaCLOUD_User)
        Me.P_MagentaCLOUD.Expanded = False
        Me.P_MagentaCLOUD.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_MagentaCLOUD.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_MagentaCLOUD.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_MagentaCLOUD.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_MagentaCLOUD.HeaderHasBackColor = True
        Me.P_MagentaCLOUD.HeaderHotIcon = CType(resources.GetObject("P_MagentaCLOUD.HeaderHotIcon"), System.Drawing.Image)
        Me.P_MagentaCLOUD.HeaderIcon = Global.SocialMedia_Factory.My.Resources.Resources.MagentaCLOUD_16
        Me.P_MagentaCLOUD.HeaderText = "MagentaCLOUD.de"
        Me.P_MagentaCLOUD.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_MagentaCLOUD.IconCollapse = CType(resources.GetObject("P_MagentaCLOUD.IconCollapse"), System.Drawing.Image)
        Me.P_MagentaCLOUD.IconExpand = CType(resources.GetObject("P_MagentaCLOUD.IconExpand"), System.Drawing.Image)
        Me.P_MagentaCLOUD.Location = New System.Drawing.Point(3, 207)
        Me.P_MagentaCLOUD.Name = "P_MagentaCLOUD"
        Me.P_MagentaCLOUD.RoundCornerRadius = 8
        Me.P_MagentaCLOUD.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All_Corners_Round
        Me.P_MagentaCLOUD.SeparatorColor = System.Drawing.Color.Gray
        Me.P_MagentaCLOUD.Size = New System.Drawing.Size(182, 25)
        Me.P_MagentaCLOUD.TabIndex = 16
        '
        'B_MagentaCLOUD
        '
        Me.B_MagentaCLOUD.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_MagentaCLOUD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_MagentaCLOUD.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_MagentaCLOUD.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_MagentaCLOUD.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_MagentaCLOUD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_MagentaCLOUD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_MagentaCLOUD.Location = New System.Drawing.Point(46, 101)
        Me.B_MagentaCLOUD.Name = "B_MagentaCLOUD"
        Me.B_MagentaCLOUD.Size = New System.Drawing.Size(91, 26)
        Me.B_MagentaCLOUD.TabIndex = 108
        Me.B_MagentaCLOUD.Text = "Login"
        Me.B_MagentaCLOUD.UseVisualStyleBackColor = False
        '
        'T_MagentaCLOUD_Pass
        '
        Me.T_MagentaCLOUD_Pass.AutoCompleteCustomSource = Nothing
        Me.T_MagentaCLOUD_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_MagentaCLOUD_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_MagentaCLOUD_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_MagentaCLOUD_Pass.ButtonBorderSize = 0
        Me.T_MagentaCLOUD_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_MagentaCLOUD_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_MagentaCLOUD_Pass.ButtonVisible = False
        Me.T_MagentaCLOUD_Pass.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_MagentaCLOUD_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_MagentaCLOUD_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_MagentaCLOUD_Pass.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_MagentaCLOUD_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_MagentaCLOUD_Pass.MaxLength = 32767
        Me.T_MagentaCLOUD_Pass.MultiLine = False
        Me.T_MagentaCLOUD_Pass.Name = "T_MagentaCLOUD_Pass"
        Me.T_MagentaCLOUD_Pass.ReadOnly = False
        Me.T_MagentaCLOUD_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_MagentaCLOUD_Pass.TabIndex = 107
        Me.T_MagentaCLOUD_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_MagentaCLOUD_Pass.ToolTipButton = ""
        Me.T_MagentaCLOUD_Pass.ToolTipTextbox = "Password"
        Me.T_MagentaCLOUD_Pass.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_MagentaCLOUD_Pass.UseSystemPasswordChar = False
        Me.T_MagentaCLOUD_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_MagentaCLOUD_Pass.WaterMarkText = "Password..."
        '
        'T_MagentaCLOUD_User
        '
        Me.T_MagentaCLOUD_User.AutoCompleteCustomSource = Nothing
        Me.T_MagentaCLOUD_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_MagentaCLOUD_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_MagentaCLOUD_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_MagentaCLOUD_User.ButtonBorderSize = 0
        Me.T_MagentaCLOUD_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_MagentaCLOUD_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_MagentaCLOUD_User.ButtonVisible = False
        Me.T_MagentaCLOUD_User.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_MagentaCLOUD_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_MagentaCLOUD_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_MagentaCLOUD_User.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_MagentaCLOUD_User.Location = New System.Drawing.Point(7, 31)
        Me.T_MagentaCLOUD_User.MaxLength = 32767
        Me.T_MagentaCLOUD_User.MultiLine = False
        Me.T_MagentaCLOUD_User.Name = "T_MagentaCLOUD_User"
        Me.T_MagentaCLOUD_User.ReadOnly = False
        Me.T_MagentaCLOUD_User.Size = New System.Drawing.Size(168, 29)
        Me.T_MagentaCLOUD_User.TabIndex = 106
        Me.T_MagentaCLOUD_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_MagentaCLOUD_User.ToolTipButton = ""
        Me.T_MagentaCLOUD_User.ToolTipTextbox = "Username"
        Me.T_MagentaCLOUD_User.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_MagentaCLOUD_User.UseSystemPasswordChar = False
        Me.T_MagentaCLOUD_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_MagentaCLOUD_User.WaterMarkText = "Username..."
        '
        'P_StorageMadeEasy
        '
        Me.P_StorageMadeEasy.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_StorageMadeEasy.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_StorageMadeEasy.BorderColor = System.Drawing.Color.Gray
        Me.P_StorageMadeEasy.Controls.Add(Me.B_StorageMadeEasy)
        Me.P_StorageMadeEasy.Controls.Add(Me.T_StorageMadeEasy_Pass)
        Me.P_StorageMadeEasy.Controls.Add(Me.T_StorageMadeEasy_User)
        Me.P_StorageMadeEasy.Expanded = False
        Me.P_StorageMadeEasy.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_StorageMadeEasy.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_StorageMadeEasy.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_StorageMadeEasy.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_StorageMadeEasy.HeaderHasBackColor = True
        Me.P_StorageMadeEasy.HeaderHotIcon = CType(resources.GetObject("P_StorageMadeEasy.HeaderHotIcon"), System.Drawing.Image)
        Me.P_StorageMadeEasy.HeaderIcon = Global.SocialMedia_Factory.My.Resources.Resources.StorageMadeEasy_16
        Me.P_StorageMadeEasy.HeaderText = "StorageMadeEasy.com"
        Me.P_StorageMadeEasy.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_StorageMadeEasy.IconCollapse = CType(resources.GetObject("P_StorageMadeEasy.IconCollapse"), System.Drawing.Image)
        Me.P_StorageMadeEasy.IconExpand = CType(resources.GetObject("P_StorageMadeEasy.IconExpand"), System.Drawing.Image)
        Me.P_StorageMadeEasy.Location = New System.Drawing.Point(191, 207)
        Me.P_StorageMadeEasy.Name = "P_StorageMadeEasy"
        Me.P_StorageMadeEasy.RoundCornerRadius = 8
        Me.P_StorageMadeEasy.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All_Corners_Round
        Me.P_StorageMadeEasy.SeparatorColor = System.Drawing.Color.Gray
        Me.P_StorageMadeEasy.Size = New System.Drawing.Size(182, 25)
        Me.P_StorageMadeEasy.TabIndex = 17
        '
        'B_StorageMadeEasy
        '
        Me.B_StorageMadeEasy.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_StorageMadeEasy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_StorageMadeEasy.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_StorageMadeEasy.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_StorageMadeEasy.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_StorageMadeEasy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_StorageMadeEasy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_StorageMadeEasy.Location = New System.Drawing.Point(46, 101)
        Me.B_StorageMadeEasy.Name = "B_StorageMadeEasy"
        Me.B_StorageMadeEasy.Size = New System.Drawing.Size(91, 26)
        Me.B_StorageMadeEasy.TabIndex = 108
        Me.B_StorageMadeEasy.Text = "Login"
        Me.B_StorageMadeEasy.UseVisualStyleBackColor = False
        '
        'T_StorageMadeEasy_Pass
        '
        Me.T_StorageMadeEasy_Pass.AutoCompleteCustomSource = Nothing
        Me.T_StorageMadeEasy_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_StorageMadeEasy_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_StorageMadeEasy_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_StorageMadeEasy_Pass.ButtonBorderSize = 0
        Me.T_StorageMadeEasy_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_StorageMadeEasy_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_StorageMadeEasy_Pass.ButtonVisible = False
        Me.T_StorageMadeEasy_Pass.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_StorageMadeEasy_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_StorageMadeEasy_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_StorageMadeEasy_Pass.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_StorageMadeEasy_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_StorageMadeEasy_Pass.MaxLength = 32767
        Me.T_StorageMadeEasy_Pass.MultiLine = False
        Me.T_StorageMadeEasy_Pass.Name = "T_StorageMadeEasy_Pass"
        Me.T_StorageMadeEasy_Pass.ReadOnly = False
        Me.T_StorageMadeEasy_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_StorageMadeEasy_Pass.TabIndex = 107
        Me.T_StorageMadeEasy_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_StorageMadeEasy_Pass.ToolTipButton = ""
        Me.T_StorageMadeEasy_Pass.ToolTipTextbox = "Password"
        Me.T_StorageMadeEasy_Pass.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_StorageMadeEasy_Pass.UseSystemPasswordChar = False
        Me.T_StorageMadeEasy_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_StorageMadeEasy_Pass.WaterMarkText = "Password..."
        '
        'T_StorageMadeEasy_User
        '
        Me.T_StorageMadeEasy_User.AutoCompleteCustomSource = Nothing
        Me.T_StorageMadeEasy_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_StorageMadeEasy_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_StorageMadeEasy_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_StorageMadeEasy_User.ButtonBorderSize = 0
        Me.T_StorageMadeEasy_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_StorageMadeEasy_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_StorageMadeEasy_User.ButtonVisible = False
        Me.T_StorageMadeEasy_User.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_StorageMadeEasy_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_StorageMadeEasy_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_StorageMadeEasy_User.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_StorageMadeEasy_User.Location = New System.Drawing.Point(7, 31)
        Me.T_StorageMadeEasy_User.MaxLength = 32767
        Me.T_StorageMadeEasy_User.MultiLine = False
        Me.T_StorageMadeEasy_User.Name = "T_StorageMadeEasy_User"
        Me.T_StorageMadeEasy_User.ReadOnly = False
        Me.T_StorageMadeEasy_User.Size = New System.Drawing.Size(168, 29)
        Me.T_StorageMadeEasy_User.TabIndex = 106
        Me.T_StorageMadeEasy_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_StorageMadeEasy_User.ToolTipButton = ""
        Me.T_StorageMadeEasy_User.ToolTipTextbox = "Username"
        Me.T_StorageMadeEasy_User.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_StorageMadeEasy_User.UseSystemPasswordChar = False
        Me.T_StorageMadeEasy_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_StorageMadeEasy_User.WaterMarkText = "Username..."
        '
        'P_MyDrive
        '
        Me.P_MyDrive.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_MyDrive.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_MyDrive.BorderColor = System.Drawing.Color.Gray
        Me.P_MyDrive.Controls.Add(Me.B_MyDrive)
        Me.P_MyDrive.Controls.Add(Me.T_MyDrive_Pass)
        Me.P_MyDrive.Controls.Add(Me.T_MyDrive_User)
        Me.P_MyDrive.Expanded = False
        Me.P_MyDrive.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_MyDrive.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_MyDrive.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_MyDrive.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_MyDrive.HeaderHasBackColor = True
        Me.P_MyDrive.HeaderHotIcon = CType(resources.GetObject("P_MyDrive.HeaderHotIcon"), System.Drawing.Image)
        Me.P_MyDrive.HeaderIcon = Global.SocialMedia_Factory.My.Resources.Resources.MyDrive_16
        Me.P_MyDrive.HeaderText = "MyDrive.ch"
        Me.P_MyDrive.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_MyDrive.IconCollapse = CType(resources.GetObject("P_MyDrive.IconCollapse"), System.Drawing.Image)
        Me.P_MyDrive.IconExpand = CType(resources.GetObject("P_MyDrive.IconExpand"), System.Drawing.Image)
        Me.P_MyDrive.Location = New System.Drawing.Point(379, 207)
        Me.P_MyDrive.Name = "P_MyDrive"
        Me.P_MyDrive.RoundCornerRadius = 8
        Me.P_MyDrive.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All_Corners_Round
        Me.P_MyDrive.SeparatorColor = System.Drawing.Color.Gray
        Me.P_MyDrive.Size = New System.Drawing.Size(182, 25)
        Me.P_MyDrive.TabIndex = 18
        '
        'B_MyDrive
        '
        Me.B_MyDrive.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_MyDrive.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_MyDrive.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_MyDrive.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_MyDrive.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_MyDrive.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_MyDrive.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_MyDrive.Location = New System.Drawing.Point(46, 101)
        Me.B_MyDrive.Name = "B_MyDrive"
        Me.B_MyDrive.Size = New System.Drawing.Size(91, 26)
        Me.B_MyDrive.TabIndex = 108
        Me.B_MyDrive.Text = "Login"
        Me.B_MyDrive.UseVisualStyleBackColor = False
        '
        'T_MyDrive_Pass
        '
        Me.T_MyDrive_Pass.AutoCompleteCustomSource = Nothing
        Me.T_MyDrive_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_MyDrive_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_MyDrive_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_MyDrive_Pass.ButtonBorderSize = 0
        Me.T_MyDrive_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_MyDrive_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_MyDrive_Pass.ButtonVisible = False
        Me.T_MyDrive_Pass.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_MyDrive_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_MyDrive_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_MyDrive_Pass.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_MyDrive_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_MyDrive_Pass.MaxLength = 32767
        Me.T_MyDrive_Pass.MultiLine = False
        Me.T_MyDrive_Pass.Name = "T_MyDrive_Pass"
        Me.T_MyDrive_Pass.ReadOnly = False
        Me.T_MyDrive_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_MyDrive_Pass.TabIndex = 107
        Me.T_MyDrive_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_MyDrive_Pass.ToolTipButton = ""
        Me.T_MyDrive_Pass.ToolTipTextbox = "Password"
        Me.T_MyDrive_Pass.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_MyDrive_Pass.UseSystemPasswordChar = False
        Me.T_MyDrive_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_MyDrive_Pass.WaterMarkText = "Password..."
        '
        'T_MyDrive_User
        '
        Me.T_MyDrive_User.AutoCompleteCustomSource = Nothing
        Me.T_MyDrive_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_MyDrive_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_MyDrive_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_MyDrive_User.ButtonBorderSize = 0
        Me.T_MyDrive_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_MyDrive_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_MyDrive_User.ButtonVisible = False
        Me.T_MyDrive_User.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_MyDrive_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_MyDrive_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_MyDrive_User.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_MyDrive_User.Location = New System.Drawing.Point(7, 31)
        Me.T_MyDrive_User.MaxLength = 32767
        Me.T_MyDrive_User.MultiLine = False
        Me.T_MyDrive_User.Name = "T_MyDrive_User"
        Me.T_MyDrive_User.ReadOnly = False
        Me.T_MyDrive_User.Size = New System.Drawing.Size(168, 29)
        Me.T_MyDrive_User.TabIndex = 106
        Me.T_MyDrive_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_MyDrive_User.ToolTipButton = ""
        Me.T_MyDrive_User.ToolTipTextbox = "Username"
        Me.T_MyDrive_User.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_MyDrive_User.UseSystemPasswordChar = False
        Me.T_MyDrive_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_MyDrive_User.WaterMarkText = "Username..."
        '
        'P_SwissDisk
        '
        Me.P_SwissDisk.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_SwissDisk.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_SwissDisk.BorderColor = System.Drawing.Color.Gray
        Me.P_SwissDisk.Controls.Add(Me.B_SwissDisk)
        Me.P_SwissDisk.Controls.Add(Me.T_SwissDisk_Pass)
        Me.P_SwissDisk.Controls.Add(Me.T_SwissDisk_User)
        Me.P_SwissDisk.Expanded = False
        Me.P_SwissDisk.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_SwissDisk.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_SwissDisk.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_SwissDisk.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_SwissDisk.HeaderHasBackColor = True
        Me.P_SwissDisk.HeaderHotIcon = CType(resources.GetObject("P_SwissDisk.HeaderHotIcon"), System.Drawing.Image)
        Me.P_SwissDisk.HeaderIcon = Global.SocialMedia_Factory.My.Resources.Resources.swissdisk_16
        Me.P_SwissDisk.HeaderText = "SwissDisk.com"
        Me.P_SwissDisk.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_SwissDisk.IconCollapse = CType(resources.GetObject("P_SwissDisk.IconCollapse"), System.Drawing.Image)
        Me.P_SwissDisk.IconExpand = CType(resources.GetObject("P_SwissDisk.IconExpand"), System.Drawing.Image)
        Me.P_SwissDisk.Location = New System.Drawing.Point(567, 207)
        Me.P_SwissDisk.Name = "P_SwissDisk"
        Me.P_SwissDisk.RoundCornerRadius = 8
        Me.P_SwissDisk.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All_Corners_Round
        Me.P_SwissDisk.SeparatorColor = System.Drawing.Color.Gray
        Me.P_SwissDisk.Size = New System.Drawing.Size(182, 25)
        Me.P_SwissDisk.TabIndex = 19
        '
        'B_SwissDisk
        '
        Me.B_SwissDisk.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_SwissDisk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_SwissDisk.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_SwissDisk.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_SwissDisk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_SwissDisk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_SwissDisk.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_SwissDisk.Location = New System.Drawing.Point(46, 101)
        Me.B_SwissDisk.Name = "B_SwissDisk"
        Me.B_SwissDisk.Size = New System.Drawing.Size(91, 26)
        Me.B_SwissDisk.TabIndex = 108
        Me.B_SwissDisk.Text = "Login"
        Me.B_SwissDisk.UseVisualStyleBackColor = False
        '
        'T_SwissDisk_Pass
        '
        Me.T_SwissDisk_Pass.AutoCompleteCustomSource = Nothing
        Me.T_SwissDisk_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_SwissDisk_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_SwissDisk_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_SwissDisk_Pass.ButtonBorderSize = 0
        Me.T_SwissDisk_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_SwissDisk_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_SwissDisk_Pass.ButtonVisible = False
        Me.T_SwissDisk_Pass.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_SwissDisk_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_SwissDisk_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_SwissDisk_Pass.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_SwissDisk_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_SwissDisk_Pass.MaxLength = 32767
        Me.T_SwissDisk_Pass.MultiLine = False
        Me.T_SwissDisk_Pass.Name = "T_SwissDisk_Pass"
        Me.T_SwissDisk_Pass.ReadOnly = False
        Me.T_SwissDisk_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_SwissDisk_Pass.TabIndex = 107
        Me.T_SwissDisk_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_SwissDisk_Pass.ToolTipButton = ""
        Me.T_SwissDisk_Pass.ToolTipTextbox = "Password"
        Me.T_SwissDisk_Pass.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_SwissDisk_Pass.UseSystemPasswordChar = False
        Me.T_SwissDisk_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_SwissDisk_Pass.WaterMarkText = "Password..."
        '
        'T_SwissDisk_User
        '
        Me.T_SwissDisk_User.AutoCompleteCustomSource = Nothing
        Me.T_SwissDisk_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_SwissDisk_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_SwissDisk_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_SwissDisk_User.ButtonBorderSize = 0
        Me.T_SwissDisk_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_SwissDisk_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_SwissDisk_User.ButtonVisible = False
        Me.T_SwissDisk_User.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_SwissDisk_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_SwissDisk_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_SwissDisk_User.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_SwissDisk_User.Location = New System.Drawing.Point(7, 31)
        Me.T_SwissDisk_User.MaxLength = 32767
        Me.T_SwissDisk_User.MultiLine = False
        Me.T_SwissDisk_User.Name = "T_SwissDisk_User"
        Me.T_SwissDisk_User.ReadOnly = False
        Me.T_SwissDisk_User.Size = New System.Drawing.Size(168, 29)
        Me.T_SwissDisk_User.TabIndex = 106
        Me.T_SwissDisk_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_SwissDisk_User.ToolTipButton = ""
        Me.T_SwissDisk_User.ToolTipTextbox = "Username"
        Me.T_SwissDisk_User.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_SwissDisk_User.UseSystemPasswordChar = False
        Me.T_SwissDisk_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_SwissDisk_User.WaterMarkText = "Username..."
        '
        'P_Woelkli
        '
        Me.P_Woelkli.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_Woelkli.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_Woelkli.BorderColor = System.Drawing.Color.Gray
        Me.P_Woelkli.Controls.Add(Me.B_Woelkli)
        Me.P_Woelkli.Controls.Add(Me.T_Woelkli_Pass)
        Me.P_Woelkli.Controls.Add(Me.T_Woelkli_User)
        Me.P_Woelkli.Expanded = False
        Me.P_Woelkli.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_Woelkli.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_Woelkli.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_Woelkli.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_Woelkli.HeaderHasBackColor = True
        Me.P_Woelkli.HeaderHotIcon = CType(resources.GetObject("P_Woelkli.HeaderHotIcon"), System.Drawing.Image)
        Me.P_Woelkli.HeaderIcon = Global.SocialMedia_Factory.My.Resources.Resources.woelkli_16
        Me.P_Woelkli.HeaderText = "Woelkli.com"
        Me.P_Woelkli.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_Woelkli.IconCollapse = CType(resources.GetObject("P_Woelkli.IconCollapse"), System.Drawing.Image)
        Me.P_Woelkli.IconExpand = CType(resources.GetObject("P_Woelkli.IconExpand"), System.Drawing.Image)
        Me.P_Woelkli.Location = New System.Drawing.Point(3, 238)
        Me.P_Woelkli.Name = "P_Woelkli"
        Me.P_Woelkli.RoundCornerRadius = 8
        Me.P_Woelkli.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.Top
        Me.P_Woelkli.SeparatorColor = System.Drawing.Color.Gray
        Me.P_Woelkli.Size = New System.Drawing.Size(182, 25)
        Me.P_Woelkli.TabIndex = 20
        '
        'B_Woelkli
        '
        Me.B_Woelkli.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Woelkli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Woelkli.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Woelkli.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_Woelkli.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Woelkli.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Woelkli.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_Woelkli.Location = New System.Drawing.Point(46, 101)
        Me.B_Woelkli.Name = "B_Woelkli"
        Me.B_Woelkli.Size = New System.Drawing.Size(91, 26)
        Me.B_Woelkli.TabIndex = 108
        Me.B_Woelkli.Text = "Login"
        Me.B_Woelkli.UseVisualStyleBackColor = False
        '
        'T_Woelkli_Pass
        '
        Me.T_Woelkli_Pass.AutoCompleteCustomSource = Nothing
        Me.T_Woelkli_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Woelkli_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Woelkli_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Woelkli_Pass.ButtonBorderSize = 0
        Me.T_Woelkli_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Woelkli_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Woelkli_Pass.ButtonVisible = False
        Me.T_Woelkli_Pass.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_Woelkli_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Woelkli_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Woelkli_Pass.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_Woelkli_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_Woelkli_Pass.MaxLength = 32767
        Me.T_Woelkli_Pass.MultiLine = False
        Me.T_Woelkli_Pass.Name = "T_Woelkli_Pass"
        Me.T_Woelkli_Pass.ReadOnly = False
        Me.T_Woelkli_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_Woelkli_Pass.TabIndex = 107
        Me.T_Woelkli_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Woelkli_Pass.ToolTipButton = ""
    End Sub

End Class
