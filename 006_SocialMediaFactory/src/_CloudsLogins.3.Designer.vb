Imports RenneLin.Panel

Partial Class _CloudsLogins
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(_CloudsLogins))
        Me.T_Woelkli_Pass.ToolTipTextbox = "Password"
        Me.T_Woelkli_Pass.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_Woelkli_Pass.UseSystemPasswordChar = False
        Me.T_Woelkli_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Woelkli_Pass.WaterMarkText = "Password..."
        '
        'T_Woelkli_User
        '
        Me.T_Woelkli_User.AutoCompleteCustomSource = Nothing
        Me.T_Woelkli_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Woelkli_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Woelkli_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Woelkli_User.ButtonBorderSize = 0
        Me.T_Woelkli_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Woelkli_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Woelkli_User.ButtonVisible = False
        Me.T_Woelkli_User.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_Woelkli_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Woelkli_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Woelkli_User.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_Woelkli_User.Location = New System.Drawing.Point(7, 31)
        Me.T_Woelkli_User.MaxLength = 32767
        Me.T_Woelkli_User.MultiLine = False
        Me.T_Woelkli_User.Name = "T_Woelkli_User"
        Me.T_Woelkli_User.ReadOnly = False
        Me.T_Woelkli_User.Size = New System.Drawing.Size(168, 29)
        Me.T_Woelkli_User.TabIndex = 106
        Me.T_Woelkli_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Woelkli_User.ToolTipButton = ""
        Me.T_Woelkli_User.ToolTipTextbox = "Username"
        Me.T_Woelkli_User.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_Woelkli_User.UseSystemPasswordChar = False
        Me.T_Woelkli_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Woelkli_User.WaterMarkText = "Username..."
        '
        'P_Zaclys
        '
        Me.P_Zaclys.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_Zaclys.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_Zaclys.BorderColor = System.Drawing.Color.Gray
        Me.P_Zaclys.Controls.Add(Me.B_Zaclys)
        Me.P_Zaclys.Controls.Add(Me.T_Zaclys_Pass)
        Me.P_Zaclys.Controls.Add(Me.T_Zaclys_User)
        Me.P_Zaclys.Expanded = False
        Me.P_Zaclys.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_Zaclys.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_Zaclys.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_Zaclys.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_Zaclys.HeaderHasBackColor = True
        Me.P_Zaclys.HeaderHotIcon = CType(resources.GetObject("P_Zaclys.HeaderHotIcon"), System.Drawing.Image)
        Me.P_Zaclys.HeaderIcon = Global.SocialMedia_Factory.My.Resources.Resources.zaclys_16
        Me.P_Zaclys.HeaderText = "Zaclys.com"
        Me.P_Zaclys.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_Zaclys.IconCollapse = CType(resources.GetObject("P_Zaclys.IconCollapse"), System.Drawing.Image)
        Me.P_Zaclys.IconExpand = CType(resources.GetObject("P_Zaclys.IconExpand"), System.Drawing.Image)
        Me.P_Zaclys.Location = New System.Drawing.Point(191, 238)
        Me.P_Zaclys.Name = "P_Zaclys"
        Me.P_Zaclys.RoundCornerRadius = 8
        Me.P_Zaclys.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.Top
        Me.P_Zaclys.SeparatorColor = System.Drawing.Color.Gray
        Me.P_Zaclys.Size = New System.Drawing.Size(182, 25)
        Me.P_Zaclys.TabIndex = 21
        Me.P_Zaclys.Text = "ExpandCollapsePanel5"
        '
        'B_Zaclys
        '
        Me.B_Zaclys.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Zaclys.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Zaclys.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Zaclys.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_Zaclys.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Zaclys.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Zaclys.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_Zaclys.Location = New System.Drawing.Point(46, 101)
        Me.B_Zaclys.Name = "B_Zaclys"
        Me.B_Zaclys.Size = New System.Drawing.Size(91, 26)
        Me.B_Zaclys.TabIndex = 108
        Me.B_Zaclys.Text = "Login"
        Me.B_Zaclys.UseVisualStyleBackColor = False
        '
        'T_Zaclys_Pass
        '
        Me.T_Zaclys_Pass.AutoCompleteCustomSource = Nothing
        Me.T_Zaclys_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Zaclys_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Zaclys_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Zaclys_Pass.ButtonBorderSize = 0
        Me.T_Zaclys_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Zaclys_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Zaclys_Pass.ButtonVisible = False
        Me.T_Zaclys_Pass.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_Zaclys_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Zaclys_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Zaclys_Pass.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_Zaclys_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_Zaclys_Pass.MaxLength = 32767
        Me.T_Zaclys_Pass.MultiLine = False
        Me.T_Zaclys_Pass.Name = "T_Zaclys_Pass"
        Me.T_Zaclys_Pass.ReadOnly = False
        Me.T_Zaclys_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_Zaclys_Pass.TabIndex = 107
        Me.T_Zaclys_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Zaclys_Pass.ToolTipButton = ""
        Me.T_Zaclys_Pass.ToolTipTextbox = "Password"
        Me.T_Zaclys_Pass.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_Zaclys_Pass.UseSystemPasswordChar = False
        Me.T_Zaclys_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Zaclys_Pass.WaterMarkText = "Password..."
        '
        'T_Zaclys_User
        '
        Me.T_Zaclys_User.AutoCompleteCustomSource = Nothing
        Me.T_Zaclys_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Zaclys_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Zaclys_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Zaclys_User.ButtonBorderSize = 0
        Me.T_Zaclys_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Zaclys_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Zaclys_User.ButtonVisible = False
        Me.T_Zaclys_User.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_Zaclys_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Zaclys_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Zaclys_User.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_Zaclys_User.Location = New System.Drawing.Point(7, 31)
        Me.T_Zaclys_User.MaxLength = 32767
        Me.T_Zaclys_User.MultiLine = False
        Me.T_Zaclys_User.Name = "T_Zaclys_User"
        Me.T_Zaclys_User.ReadOnly = False
        Me.T_Zaclys_User.Size = New System.Drawing.Size(168, 29)
        Me.T_Zaclys_User.TabIndex = 106
        Me.T_Zaclys_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Zaclys_User.ToolTipButton = ""
        Me.T_Zaclys_User.ToolTipTextbox = "Username"
        Me.T_Zaclys_User.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_Zaclys_User.UseSystemPasswordChar = False
        Me.T_Zaclys_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Zaclys_User.WaterMarkText = "Username..."
        '
        'P_oCloud
        '
        Me.P_oCloud.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_oCloud.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_oCloud.BorderColor = System.Drawing.Color.Gray
        Me.P_oCloud.Controls.Add(Me.B_oCloud)
        Me.P_oCloud.Controls.Add(Me.T_oCloud_Pass)
        Me.P_oCloud.Controls.Add(Me.T_oCloud_User)
        Me.P_oCloud.Expanded = False
        Me.P_oCloud.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_oCloud.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_oCloud.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_oCloud.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_oCloud.HeaderHasBackColor = True
        Me.P_oCloud.HeaderHotIcon = CType(resources.GetObject("P_oCloud.HeaderHotIcon"), System.Drawing.Image)
        Me.P_oCloud.HeaderIcon = Global.SocialMedia_Factory.My.Resources.Resources.ocloud_16
        Me.P_oCloud.HeaderText = "oCloud.de"
        Me.P_oCloud.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_oCloud.IconCollapse = CType(resources.GetObject("P_oCloud.IconCollapse"), System.Drawing.Image)
        Me.P_oCloud.IconExpand = CType(resources.GetObject("P_oCloud.IconExpand"), System.Drawing.Image)
        Me.P_oCloud.Location = New System.Drawing.Point(379, 238)
        Me.P_oCloud.Name = "P_oCloud"
        Me.P_oCloud.RoundCornerRadius = 8
        Me.P_oCloud.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.Top
        Me.P_oCloud.SeparatorColor = System.Drawing.Color.Gray
        Me.P_oCloud.Size = New System.Drawing.Size(182, 25)
        Me.P_oCloud.TabIndex = 22
        '
        'B_oCloud
        '
        Me.B_oCloud.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_oCloud.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_oCloud.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_oCloud.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_oCloud.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_oCloud.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_oCloud.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_oCloud.Location = New System.Drawing.Point(46, 101)
        Me.B_oCloud.Name = "B_oCloud"
        Me.B_oCloud.Size = New System.Drawing.Size(91, 26)
        Me.B_oCloud.TabIndex = 108
        Me.B_oCloud.Text = "Login"
        Me.B_oCloud.UseVisualStyleBackColor = False
        '
        'T_oCloud_Pass
        '
        Me.T_oCloud_Pass.AutoCompleteCustomSource = Nothing
        Me.T_oCloud_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_oCloud_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_oCloud_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_oCloud_Pass.ButtonBorderSize = 0
        Me.T_oCloud_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_oCloud_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_oCloud_Pass.ButtonVisible = False
        Me.T_oCloud_Pass.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_oCloud_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_oCloud_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_oCloud_Pass.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_oCloud_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_oCloud_Pass.MaxLength = 32767
        Me.T_oCloud_Pass.MultiLine = False
        Me.T_oCloud_Pass.Name = "T_oCloud_Pass"
        Me.T_oCloud_Pass.ReadOnly = False
        Me.T_oCloud_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_oCloud_Pass.TabIndex = 107
        Me.T_oCloud_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_oCloud_Pass.ToolTipButton = ""
        Me.T_oCloud_Pass.ToolTipTextbox = "Password"
        Me.T_oCloud_Pass.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_oCloud_Pass.UseSystemPasswordChar = False
        Me.T_oCloud_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_oCloud_Pass.WaterMarkText = "Password..."
        '
        'T_oCloud_User
        '
        Me.T_oCloud_User.AutoCompleteCustomSource = Nothing
        Me.T_oCloud_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_oCloud_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_oCloud_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_oCloud_User.ButtonBorderSize = 0
        Me.T_oCloud_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_oCloud_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_oCloud_User.ButtonVisible = False
        Me.T_oCloud_User.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_oCloud_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_oCloud_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_oCloud_User.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_oCloud_User.Location = New System.Drawing.Point(7, 31)
        Me.T_oCloud_User.MaxLength = 32767
        Me.T_oCloud_User.MultiLine = False
        Me.T_oCloud_User.Name = "T_oCloud_User"
        Me.T_oCloud_User.ReadOnly = False
        Me.T_oCloud_User.Size = New System.Drawing.Size(168, 29)
        Me.T_oCloud_User.TabIndex = 106
        Me.T_oCloud_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_oCloud_User.ToolTipButton = ""
        Me.T_oCloud_User.ToolTipTextbox = "Username"
        Me.T_oCloud_User.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_oCloud_User.UseSystemPasswordChar = False
        Me.T_oCloud_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_oCloud_User.WaterMarkText = "Username..."
        '
        'P_Filesfm
        '
        Me.P_Filesfm.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_Filesfm.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_Filesfm.BorderColor = System.Drawing.Color.Gray
        Me.P_Filesfm.Controls.Add(Me.B_Filesfm)
        Me.P_Filesfm.Controls.Add(Me.T_Filesfm_Pass)
        Me.P_Filesfm.Controls.Add(Me.T_Filesfm_User)
        Me.P_Filesfm.Expanded = False
        Me.P_Filesfm.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_Filesfm.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_Filesfm.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_Filesfm.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_Filesfm.HeaderHasBackColor = True
        Me.P_Filesfm.HeaderHotIcon = CType(resources.GetObject("P_Filesfm.HeaderHotIcon"), System.Drawing.Image)
        Me.P_Filesfm.HeaderIcon = Global.SocialMedia_Factory.My.Resources.Resources.Filesfm_16
        Me.P_Filesfm.HeaderText = "Files.fm"
        Me.P_Filesfm.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_Filesfm.IconCollapse = CType(resources.GetObject("P_Filesfm.IconCollapse"), System.Drawing.Image)
        Me.P_Filesfm.IconExpand = CType(resources.GetObject("P_Filesfm.IconExpand"), System.Drawing.Image)
        Me.P_Filesfm.Location = New System.Drawing.Point(567, 238)
        Me.P_Filesfm.Name = "P_Filesfm"
        Me.P_Filesfm.RoundCornerRadius = 8
        Me.P_Filesfm.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.Top
        Me.P_Filesfm.SeparatorColor = System.Drawing.Color.Gray
        Me.P_Filesfm.Size = New System.Drawing.Size(182, 25)
        Me.P_Filesfm.TabIndex = 23
        '
        'B_Filesfm
        '
        Me.B_Filesfm.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Filesfm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Filesfm.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Filesfm.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_Filesfm.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Filesfm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Filesfm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_Filesfm.Location = New System.Drawing.Point(46, 101)
        Me.B_Filesfm.Name = "B_Filesfm"
        Me.B_Filesfm.Size = New System.Drawing.Size(91, 26)
        Me.B_Filesfm.TabIndex = 108
        Me.B_Filesfm.Text = "Login"
        Me.B_Filesfm.UseVisualStyleBackColor = False
        '
        'T_Filesfm_Pass
        '
        Me.T_Filesfm_Pass.AutoCompleteCustomSource = Nothing
        Me.T_Filesfm_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Filesfm_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Filesfm_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Filesfm_Pass.ButtonBorderSize = 0
        Me.T_Filesfm_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Filesfm_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Filesfm_Pass.ButtonVisible = False
        Me.T_Filesfm_Pass.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_Filesfm_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Filesfm_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Filesfm_Pass.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_Filesfm_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_Filesfm_Pass.MaxLength = 32767
        Me.T_Filesfm_Pass.MultiLine = False
        Me.T_Filesfm_Pass.Name = "T_Filesfm_Pass"
        Me.T_Filesfm_Pass.ReadOnly = False
        Me.T_Filesfm_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_Filesfm_Pass.TabIndex = 107
        Me.T_Filesfm_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Filesfm_Pass.ToolTipButton = ""
        Me.T_Filesfm_Pass.ToolTipTextbox = "Password"
        Me.T_Filesfm_Pass.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_Filesfm_Pass.UseSystemPasswordChar = False
        Me.T_Filesfm_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Filesfm_Pass.WaterMarkText = "Password..."
        '
        'T_Filesfm_User
        '
        Me.T_Filesfm_User.AutoCompleteCustomSource = Nothing
        Me.T_Filesfm_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Filesfm_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Filesfm_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Filesfm_User.ButtonBorderSize = 0
        Me.T_Filesfm_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Filesfm_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Filesfm_User.ButtonVisible = False
        Me.T_Filesfm_User.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_Filesfm_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Filesfm_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Filesfm_User.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_Filesfm_User.Location = New System.Drawing.Point(7, 31)
        Me.T_Filesfm_User.MaxLength = 32767
        Me.T_Filesfm_User.MultiLine = False
        Me.T_Filesfm_User.Name = "T_Filesfm_User"
        Me.T_Filesfm_User.ReadOnly = False
        Me.T_Filesfm_User.Size = New System.Drawing.Size(168, 29)
        Me.T_Filesfm_User.TabIndex = 106
        Me.T_Filesfm_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Filesfm_User.ToolTipButton = ""
        Me.T_Filesfm_User.ToolTipTextbox = "Username"
        Me.T_Filesfm_User.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_Filesfm_User.UseSystemPasswordChar = False
        Me.T_Filesfm_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Filesfm_User.WaterMarkText = "Username..."
        '
        'P_PicturePush
        '
        Me.P_PicturePush.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_PicturePush.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_PicturePush.BorderColor = System.Drawing.Color.Gray
        Me.P_PicturePush.Controls.Add(Me.B_PicturePush)
        Me.P_PicturePush.Controls.Add(Me.T_PicturePush_Pass)
        Me.P_PicturePush.Controls.Add(Me.T_PicturePush_User)
        Me.P_PicturePush.Expanded = False
        Me.P_PicturePush.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_PicturePush.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_PicturePush.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_PicturePush.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_PicturePush.HeaderHasBackColor = True
        Me.P_PicturePush.HeaderHotIcon = CType(resources.GetObject("P_PicturePush.HeaderHotIcon"), System.Drawing.Image)
        Me.P_PicturePush.HeaderIcon = Global.SocialMedia_Factory.My.Resources.Resources.picturepush_16
        Me.P_PicturePush.HeaderText = "PicturePush"
        Me.P_PicturePush.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_PicturePush.IconCollapse = CType(resources.GetObject("P_PicturePush.IconCollapse"), System.Drawing.Image)
        Me.P_PicturePush.IconExpand = CType(resources.GetObject("P_PicturePush.IconExpand"), System.Drawing.Image)
        Me.P_PicturePush.Location = New System.Drawing.Point(3, 269)
        Me.P_PicturePush.Name = "P_PicturePush"
        Me.P_PicturePush.RoundCornerRadius = 8
        Me.P_PicturePush.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.Top
        Me.P_PicturePush.SeparatorColor = System.Drawing.Color.Gray
        Me.P_PicturePush.Size = New System.Drawing.Size(182, 25)
        Me.P_PicturePush.TabIndex = 24
        Me.P_PicturePush.Text = "ExpandCollapsePanel1"
        '
        'B_PicturePush
        '
        Me.B_PicturePush.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_PicturePush.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_PicturePush.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_PicturePush.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_PicturePush.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_PicturePush.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_PicturePush.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_PicturePush.Location = New System.Drawing.Point(46, 101)
        Me.B_PicturePush.Name = "B_PicturePush"
        Me.B_PicturePush.Size = New System.Drawing.Size(91, 26)
        Me.B_PicturePush.TabIndex = 108
        Me.B_PicturePush.Text = "Login"
        Me.B_PicturePush.UseVisualStyleBackColor = False
        '
        'T_PicturePush_Pass
        '
        Me.T_PicturePush_Pass.AutoCompleteCustomSource = Nothing
        Me.T_PicturePush_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_PicturePush_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_PicturePush_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_PicturePush_Pass.ButtonBorderSize = 0
        Me.T_PicturePush_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_PicturePush_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_PicturePush_Pass.ButtonVisible = False
        Me.T_PicturePush_Pass.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_PicturePush_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_PicturePush_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_PicturePush_Pass.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_PicturePush_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_PicturePush_Pass.MaxLength = 32767
        Me.T_PicturePush_Pass.MultiLine = False
        Me.T_PicturePush_Pass.Name = "T_PicturePush_Pass"
        Me.T_PicturePush_Pass.ReadOnly = False
        Me.T_PicturePush_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_PicturePush_Pass.TabIndex = 107
        Me.T_PicturePush_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_PicturePush_Pass.ToolTipButton = ""
        Me.T_PicturePush_Pass.ToolTipTextbox = "Password"
        Me.T_PicturePush_Pass.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_PicturePush_Pass.UseSystemPasswordChar = False
        Me.T_PicturePush_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_PicturePush_Pass.WaterMarkText = "Password..."
        '
        'T_PicturePush_User
        '
        Me.T_PicturePush_User.AutoCompleteCustomSource = Nothing
        Me.T_PicturePush_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_PicturePush_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_PicturePush_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_PicturePush_User.ButtonBorderSize = 0
        Me.T_PicturePush_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_PicturePush_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_PicturePush_User.ButtonVisible = False
        Me.T_PicturePush_User.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_PicturePush_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_PicturePush_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_PicturePush_User.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_PicturePush_User.Location = New System.Drawing.Point(7, 31)
        Me.T_PicturePush_User.MaxLength = 32767
        Me.T_PicturePush_User.MultiLine = False
        Me.T_PicturePush_User.Name = "T_PicturePush_User"
        Me.T_PicturePush_User.ReadOnly = False
        Me.T_PicturePush_User.Size = New System.Drawing.Size(168, 29)
        Me.T_PicturePush_User.TabIndex = 106
        Me.T_PicturePush_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_PicturePush_User.ToolTipButton = ""
        Me.T_PicturePush_User.ToolTipTextbox = "Username"
        Me.T_PicturePush_User.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_PicturePush_User.UseSystemPasswordChar = False
        Me.T_PicturePush_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_PicturePush_User.WaterMarkText = "Username..."
        '
        'P_TeraCloud
        '
        Me.P_TeraCloud.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_TeraCloud.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_TeraCloud.BorderColor = System.Drawing.Color.Gray
        Me.P_TeraCloud.Controls.Add(Me.B_TeraCloud)
        Me.P_TeraCloud.Controls.Add(Me.T_TeraCloud_Pass)
        Me.P_TeraCloud.Controls.Add(Me.T_TeraCloud_User)
        Me.P_TeraCloud.Expanded = False
        Me.P_TeraCloud.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_TeraCloud.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_TeraCloud.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_TeraCloud.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_TeraCloud.HeaderHasBackColor = True
        Me.P_TeraCloud.HeaderHotIcon = CType(resources.GetObject("P_TeraCloud.HeaderHotIcon"), System.Drawing.Image)
        Me.P_TeraCloud.HeaderIcon = Global.SocialMedia_Factory.My.Resources.Resources.TeraCloud_16
        Me.P_TeraCloud.HeaderText = "TeraCloud.jp"
        Me.P_TeraCloud.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_TeraCloud.IconCollapse = CType(resources.GetObject("P_TeraCloud.IconCollapse"), System.Drawing.Image)
        Me.P_TeraCloud.IconExpand = CType(resources.GetObject("P_TeraCloud.IconExpand"), System.Drawing.Image)
        Me.P_TeraCloud.Location = New System.Drawing.Point(191, 269)
        Me.P_TeraCloud.Name = "P_TeraCloud"
        Me.P_TeraCloud.RoundCornerRadius = 8
        Me.P_TeraCloud.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.Top
        Me.P_TeraCloud.SeparatorColor = System.Drawing.Color.Gray
        Me.P_TeraCloud.Size = New System.Drawing.Size(182, 25)
        Me.P_TeraCloud.TabIndex = 25
        '
        'B_TeraCloud
        '
        Me.B_TeraCloud.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_TeraCloud.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_TeraCloud.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_TeraCloud.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_TeraCloud.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_TeraCloud.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_TeraCloud.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_TeraCloud.Location = New System.Drawing.Point(46, 101)
        Me.B_TeraCloud.Name = "B_TeraCloud"
        Me.B_TeraCloud.Size = New System.Drawing.Size(91, 26)
        Me.B_TeraCloud.TabIndex = 108
        Me.B_TeraCloud.Text = "Login"
        Me.B_TeraCloud.UseVisualStyleBackColor = False
        '
        'T_TeraCloud_Pass
        '
        Me.T_TeraCloud_Pass.AutoCompleteCustomSource = Nothing
        Me.T_TeraCloud_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_TeraCloud_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_TeraCloud_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_TeraCloud_Pass.ButtonBorderSize = 0
        Me.T_TeraCloud_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_TeraCloud_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_TeraCloud_Pass.ButtonVisible = False
        Me.T_TeraCloud_Pass.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_TeraCloud_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_TeraCloud_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_TeraCloud_Pass.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_TeraCloud_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_TeraCloud_Pass.MaxLength = 32767
        Me.T_TeraCloud_Pass.MultiLine = False
        Me.T_TeraCloud_Pass.Name = "T_TeraCloud_Pass"
        Me.T_TeraCloud_Pass.ReadOnly = False
        Me.T_TeraCloud_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_TeraCloud_Pass.TabIndex = 107
        Me.T_TeraCloud_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_TeraCloud_Pass.ToolTipButton = ""
        Me.T_TeraCloud_Pass.ToolTipTextbox = "Password"
        Me.T_TeraCloud_Pass.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_TeraCloud_Pass.UseSystemPasswordChar = False
        Me.T_TeraCloud_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_TeraCloud_Pass.WaterMarkText = "Password..."
        '
        'T_TeraCloud_User
        '
        Me.T_TeraCloud_User.AutoCompleteCustomSource = Nothing
        Me.T_TeraCloud_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_TeraCloud_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_TeraCloud_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_TeraCloud_User.ButtonBorderSize = 0
        Me.T_TeraCloud_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_TeraCloud_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_TeraCloud_User.ButtonVisible = False
        Me.T_TeraCloud_User.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_TeraCloud_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_TeraCloud_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_TeraCloud_User.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_TeraCloud_User.Location = New System.Drawing.Point(7, 31)
        Me.T_TeraCloud_User.MaxLength = 32767
        Me.T_TeraCloud_User.MultiLine = False
        Me.T_TeraCloud_User.Name = "T_TeraCloud_User"
        Me.T_TeraCloud_User.ReadOnly = False
        Me.T_TeraCloud_User.Size = New System.Drawing.Size(168, 29)
        Me.T_TeraCloud_User.TabIndex = 106
        Me.T_TeraCloud_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_TeraCloud_User.ToolTipButton = ""
        Me.T_TeraCloud_User.ToolTipTextbox = "Username"
        Me.T_TeraCloud_User.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_TeraCloud_User.UseSystemPasswordChar = False
        Me.T_TeraCloud_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_TeraCloud_User.WaterMarkText = "Username..."
        '
        'P_Cloudinary
        '
        Me.P_Cloudinary.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_Cloudinary.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_Cloudinary.BorderColor = System.Drawing.Color.Gray
        Me.P_Cloudinary.Controls.Add(Me.T_Cloudinary_APISecret)
        Me.P_Cloudinary.Controls.Add(Me.B_Cloudinary)
        Me.P_Cloudinary.Controls.Add(Me.T_Cloudinary_APIKey)
        Me.P_Cloudinary.Controls.Add(Me.T_Cloudinary_CloudName)
        Me.P_Cloudinary.Expanded = False
        Me.P_Cloudinary.ExpandedSize = New System.Drawing.Size(182, 170)
        Me.P_Cloudinary.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_Cloudinary.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_Cloudinary.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_Cloudinary.HeaderHasBackColor = True
        Me.P_Cloudinary.HeaderHotIcon = CType(resources.GetObject("P_Cloudinary.HeaderHotIcon"), System.Drawing.Image)
        Me.P_Cloudinary.HeaderIcon = Global.SocialMedia_Factory.My.Resources.Resources.cloudinary_16
        Me.P_Cloudinary.HeaderText = "Cloudinary.com"
        Me.P_Cloudinary.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_Cloudinary.IconCollapse = CType(resources.GetObject("P_Cloudinary.IconCollapse"), System.Drawing.Image)
        Me.P_Cloudinary.IconExpand = CType(resources.GetObject("P_Cloudinary.IconExpand"), System.Drawing.Image)
        Me.P_Cloudinary.Location = New System.Drawing.Point(379, 269)
        Me.P_Cloudinary.Name = "P_Cloudinary"
        Me.P_Cloudinary.RoundCornerRadius = 8
        Me.P_Cloudinary.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.Top
        Me.P_Cloudinary.SeparatorColor = System.Drawing.Color.Gray
        Me.P_Cloudinary.Size = New System.Drawing.Size(182, 25)
        Me.P_Cloudinary.TabIndex = 26
        '
        'T_Cloudinary_APISecret
        '
        Me.T_Cloudinary_APISecret.AutoCompleteCustomSource = Nothing
        Me.T_Cloudinary_APISecret.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Cloudinary_APISecret.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Cloudinary_APISecret.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Cloudinary_APISecret.ButtonBorderSize = 0
        Me.T_Cloudinary_APISecret.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Cloudinary_APISecret.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Cloudinary_APISecret.ButtonVisible = False
        Me.T_Cloudinary_APISecret.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_Cloudinary_APISecret.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Cloudinary_APISecret.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Cloudinary_APISecret.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_Cloudinary_APISecret.Location = New System.Drawing.Point(7, 101)
        Me.T_Cloudinary_APISecret.MaxLength = 32767
        Me.T_Cloudinary_APISecret.MultiLine = False
        Me.T_Cloudinary_APISecret.Name = "T_Cloudinary_APISecret"
        Me.T_Cloudinary_APISecret.ReadOnly = False
        Me.T_Cloudinary_APISecret.Size = New System.Drawing.Size(168, 29)
        Me.T_Cloudinary_APISecret.TabIndex = 109
        Me.T_Cloudinary_APISecret.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Cloudinary_APISecret.ToolTipButton = ""
        Me.T_Cloudinary_APISecret.ToolTipTextbox = "API Secret"
        Me.T_Cloudinary_APISecret.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
        Me.T_Cloudinary_APISecret.UseSystemPasswordChar = False
        Me.T_Cloudinary_APISecret.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Cloudinary_APISecret.WaterMarkText = "API Secret..."
        '
        'B_Cloudinary
        '
        Me.B_Cloudinary.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Cloudinary.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Cloudinary.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Cloudinary.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_Cloudinary.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Cloudinary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Cloudinary.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_Cloudinary.Location = New System.Drawing.Point(45, 136)
        Me.B_Cloudinary.Name = "B_Cloudinary"
        Me.B_Cloudinary.Size = New System.Drawing.Size(91, 26)
        Me.B_Cloudinary.TabIndex = 108
        Me.B_Cloudinary.Text = "Login"
        Me.B_Cloudinary.UseVisualStyleBackColor = False
        '
        'T_Cloudinary_APIKey
        '
        Me.T_Cloudinary_APIKey.AutoCompleteCustomSource = Nothing
        Me.T_Cloudinary_APIKey.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Cloudinary_APIKey.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Cloudinary_APIKey.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Cloudinary_APIKey.ButtonBorderSize = 0
        Me.T_Cloudinary_APIKey.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Cloudinary_APIKey.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Cloudinary_APIKey.ButtonVisible = False
        Me.T_Cloudinary_APIKey.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_Cloudinary_APIKey.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Cloudinary_APIKey.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Cloudinary_APIKey.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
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
        Me.T_Cloudinary_APIKey.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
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
        Me.T_Cloudinary_CloudName.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_Cloudinary_CloudName.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Cloudinary_CloudName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Cloudinary_CloudName.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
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
        Me.T_Cloudinary_CloudName.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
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
        Me.P_AllwayCloud.HeaderIcon = Global.SocialMedia_Factory.My.Resources.Resources.AllwayCloud_16
        Me.P_AllwayCloud.HeaderText = "AllwayCloud.com"
        Me.P_AllwayCloud.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_AllwayCloud.IconCollapse = CType(resources.GetObject("P_AllwayCloud.IconCollapse"), System.Drawing.Image)
        Me.P_AllwayCloud.IconExpand = CType(resources.GetObject("P_AllwayCloud.IconExpand"), System.Drawing.Image)
        Me.P_AllwayCloud.Location = New System.Drawing.Point(567, 269)
        Me.P_AllwayCloud.Name = "P_AllwayCloud"
        Me.P_AllwayCloud.RoundCornerRadius = 8
        Me.P_AllwayCloud.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.Top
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
        Me.T_AllwayCloud_Pass.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.pcloud_16
        Me.T_AllwayCloud_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_AllwayCloud_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_AllwayCloud_Pass.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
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
        Me.T_AllwayCloud_Pass.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.linking_16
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
    End Sub

End Class
