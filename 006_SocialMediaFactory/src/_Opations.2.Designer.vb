Partial Class _Opations
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(_Opations))
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.GroupBoxWithTitle8)
        Me.TabPage2.Controls.Add(Me.GroupBoxWithTitle6)
        Me.TabPage2.ImageIndex = 2
        Me.TabPage2.Location = New System.Drawing.Point(47, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(400, 491)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "HTMLUploader"
        '
        'GroupBoxWithTitle8
        '
        Me.GroupBoxWithTitle8.BackColor = System.Drawing.Color.White
        Me.GroupBoxWithTitle8.Controls.Add(Me.T_PasteeeToken)
        Me.GroupBoxWithTitle8.Controls.Add(Me.Label19)
        Me.GroupBoxWithTitle8.Controls.Add(Me.CB_TextServers)
        Me.GroupBoxWithTitle8.GroupboxBorderColor = System.Drawing.Color.LightGray
        Me.GroupBoxWithTitle8.Location = New System.Drawing.Point(15, 93)
        Me.GroupBoxWithTitle8.MinimumSize = New System.Drawing.Size(136, 50)
        Me.GroupBoxWithTitle8.Name = "GroupBoxWithTitle8"
        Me.GroupBoxWithTitle8.Padding = New System.Windows.Forms.Padding(5, 28, 5, 5)
        Me.GroupBoxWithTitle8.Size = New System.Drawing.Size(234, 111)
        Me.GroupBoxWithTitle8.TabIndex = 106
        Me.GroupBoxWithTitle8.Text = "PasteBin Destination"
        Me.GroupBoxWithTitle8.TitleboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GroupBoxWithTitle8.TitleboxBorderColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GroupBoxWithTitle8.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GroupBoxWithTitle8.TitleTextAlignment = System.Drawing.StringAlignment.Center
        Me.GroupBoxWithTitle8.TitleTextFont = New System.Drawing.Font("Tahoma", 9.0!)
        '
        'T_PasteeeToken
        '
        Me.T_PasteeeToken.AutoCompleteCustomSource = Nothing
        Me.T_PasteeeToken.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_PasteeeToken.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_PasteeeToken.ButtonBorderColor = System.Drawing.Color.White
        Me.T_PasteeeToken.ButtonBorderSize = 0
        Me.T_PasteeeToken.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_PasteeeToken.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_PasteeeToken.ButtonVisible = True
        Me.T_PasteeeToken.FilledButtonImage = My.Resources.Resources.ok_16
        Me.T_PasteeeToken.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_PasteeeToken.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_PasteeeToken.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_PasteeeToken.Location = New System.Drawing.Point(16, 69)
        Me.T_PasteeeToken.MaxLength = 32767
        Me.T_PasteeeToken.MultiLine = False
        Me.T_PasteeeToken.Name = "T_PasteeeToken"
        Me.T_PasteeeToken.ReadOnly = False
        Me.T_PasteeeToken.Size = New System.Drawing.Size(198, 29)
        Me.T_PasteeeToken.TabIndex = 116
        Me.T_PasteeeToken.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_PasteeeToken.ToolTipButton = "Get Token"
        Me.T_PasteeeToken.ToolTipTextbox = "TextBoxtoolTip"
        Me.T_PasteeeToken.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_PasteeeToken.UseSystemPasswordChar = False
        Me.T_PasteeeToken.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_PasteeeToken.WaterMarkText = "Paste.ee AccessToken"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(12, 41)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(43, 13)
        Me.Label19.TabIndex = 115
        Me.Label19.Text = "Server:"
        '
        'CB_TextServers
        '
        Me.CB_TextServers.BackColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(26, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CB_TextServers.BaseBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(26, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CB_TextServers.BaseColor = System.Drawing.Color.White
        Me.CB_TextServers.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CB_TextServers.DropDownHeight = 140
        Me.CB_TextServers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_TextServers.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_TextServers.FormattingEnabled = True
        Me.CB_TextServers.IntegralHeight = False
        Me.CB_TextServers.LinesColor = System.Drawing.Color.LightGray
        Me.CB_TextServers.Location = New System.Drawing.Point(62, 32)
        Me.CB_TextServers.Name = "CB_TextServers"
        Me.CB_TextServers.Size = New System.Drawing.Size(152, 26)
        Me.CB_TextServers.TabIndex = 114
        Me.CB_TextServers.TextColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        '
        'GroupBoxWithTitle6
        '
        Me.GroupBoxWithTitle6.BackColor = System.Drawing.Color.White
        Me.GroupBoxWithTitle6.Controls.Add(Me.CBox_WebpageServer)
        Me.GroupBoxWithTitle6.Controls.Add(Me.Label16)
        Me.GroupBoxWithTitle6.GroupboxBorderColor = System.Drawing.Color.LightGray
        Me.GroupBoxWithTitle6.Location = New System.Drawing.Point(15, 15)
        Me.GroupBoxWithTitle6.MinimumSize = New System.Drawing.Size(136, 50)
        Me.GroupBoxWithTitle6.Name = "GroupBoxWithTitle6"
        Me.GroupBoxWithTitle6.Padding = New System.Windows.Forms.Padding(5, 28, 5, 5)
        Me.GroupBoxWithTitle6.Size = New System.Drawing.Size(234, 72)
        Me.GroupBoxWithTitle6.TabIndex = 104
        Me.GroupBoxWithTitle6.Text = "Creation Destination"
        Me.GroupBoxWithTitle6.TitleboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GroupBoxWithTitle6.TitleboxBorderColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GroupBoxWithTitle6.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GroupBoxWithTitle6.TitleTextAlignment = System.Drawing.StringAlignment.Center
        Me.GroupBoxWithTitle6.TitleTextFont = New System.Drawing.Font("Tahoma", 9.0!)
        '
        'CBox_WebpageServer
        '
        Me.CBox_WebpageServer.BackColor = System.Drawing.Color.Transparent
        Me.CBox_WebpageServer.BaseColour = System.Drawing.Color.White
        Me.CBox_WebpageServer.BorderColour = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.CBox_WebpageServer.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CBox_WebpageServer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBox_WebpageServer.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.CBox_WebpageServer.FontColour = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.CBox_WebpageServer.FormattingEnabled = True
        Me.CBox_WebpageServer.LineColour = System.Drawing.Color.White
        Me.CBox_WebpageServer.Location = New System.Drawing.Point(62, 31)
        Me.CBox_WebpageServer.Name = "CBox_WebpageServer"
        Me.CBox_WebpageServer.Size = New System.Drawing.Size(152, 26)
        Me.CBox_WebpageServer.SqaureColour = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.CBox_WebpageServer.SqaureHoverColour = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CBox_WebpageServer.StartIndex = 0
        Me.CBox_WebpageServer.TabIndex = 107
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(13, 38)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 13)
        Me.Label16.TabIndex = 102
        Me.Label16.Text = "Server:"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.GroupBoxWithTitle2)
        Me.TabPage3.ImageIndex = 5
        Me.TabPage3.Location = New System.Drawing.Point(47, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(400, 491)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Proxy"
        '
        'GroupBoxWithTitle2
        '
        Me.GroupBoxWithTitle2.BackColor = System.Drawing.Color.White
        Me.GroupBoxWithTitle2.Controls.Add(Me.ProgressIndicator1)
        Me.GroupBoxWithTitle2.Controls.Add(Me.P_Proxy)
        Me.GroupBoxWithTitle2.Controls.Add(Me.Togle_UseProxy)
        Me.GroupBoxWithTitle2.GroupboxBorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GroupBoxWithTitle2.Location = New System.Drawing.Point(15, 21)
        Me.GroupBoxWithTitle2.MinimumSize = New System.Drawing.Size(136, 50)
        Me.GroupBoxWithTitle2.Name = "GroupBoxWithTitle2"
        Me.GroupBoxWithTitle2.Padding = New System.Windows.Forms.Padding(5, 28, 5, 5)
        Me.GroupBoxWithTitle2.Size = New System.Drawing.Size(273, 232)
        Me.GroupBoxWithTitle2.TabIndex = 0
        Me.GroupBoxWithTitle2.Text = "Proxy Options"
        Me.GroupBoxWithTitle2.TitleboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GroupBoxWithTitle2.TitleboxBorderColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GroupBoxWithTitle2.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GroupBoxWithTitle2.TitleTextAlignment = System.Drawing.StringAlignment.Center
        Me.GroupBoxWithTitle2.TitleTextFont = New System.Drawing.Font("Tahoma", 9.0!)
        '
        'ProgressIndicator1
        '
        Me.ProgressIndicator1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.ProgressIndicator1.CircleColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ProgressIndicator1.Location = New System.Drawing.Point(238, 16)
        Me.ProgressIndicator1.Name = "ProgressIndicator1"
        Me.ProgressIndicator1.NumberOfCircles = 6
        Me.ProgressIndicator1.Percentage = 0.0!
        Me.ProgressIndicator1.Size = New System.Drawing.Size(30, 30)
        Me.ProgressIndicator1.TabIndex = 108
        Me.ProgressIndicator1.Text = "ProgressIndicator1"
        '
        'P_Proxy
        '
        Me.P_Proxy.BackColor = System.Drawing.Color.White
        Me.P_Proxy.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.P_Proxy.Controls.Add(Me.B_CheckProxyLiveOrDead)
        Me.P_Proxy.Controls.Add(Me.B_GetProxyIP)
        Me.P_Proxy.Controls.Add(Me.Label4)
        Me.P_Proxy.Controls.Add(Me.Label7)
        Me.P_Proxy.Controls.Add(Me.T_proxyPort)
        Me.P_Proxy.Controls.Add(Me.T_proxyIP)
        Me.P_Proxy.Controls.Add(Me.CBox_ProxyProviders)
        Me.P_Proxy.Controls.Add(Me.Label8)
        Me.P_Proxy.Location = New System.Drawing.Point(32, 74)
        Me.P_Proxy.Name = "P_Proxy"
        Me.P_Proxy.Size = New System.Drawing.Size(233, 142)
        Me.P_Proxy.TabIndex = 106
        Me.P_Proxy.Visible = False
        '
        'B_CheckProxyLiveOrDead
        '
        Me.B_CheckProxyLiveOrDead.BackColor = System.Drawing.Color.White
        Me.B_CheckProxyLiveOrDead.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_CheckProxyLiveOrDead.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_CheckProxyLiveOrDead.FlatAppearance.BorderSize = 0
        Me.B_CheckProxyLiveOrDead.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_CheckProxyLiveOrDead.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_CheckProxyLiveOrDead.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_CheckProxyLiveOrDead.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.B_CheckProxyLiveOrDead.Image = My.Resources.Resources.checkproxyliveordead19
        Me.B_CheckProxyLiveOrDead.Location = New System.Drawing.Point(199, 107)
        Me.B_CheckProxyLiveOrDead.Name = "B_CheckProxyLiveOrDead"
        Me.B_CheckProxyLiveOrDead.Size = New System.Drawing.Size(20, 20)
        Me.B_CheckProxyLiveOrDead.TabIndex = 111
        Me.B_CheckProxyLiveOrDead.UseVisualStyleBackColor = False
        '
        'B_GetProxyIP
        '
        Me.B_GetProxyIP.BackColor = System.Drawing.Color.White
        Me.B_GetProxyIP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_GetProxyIP.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_GetProxyIP.FlatAppearance.BorderSize = 0
        Me.B_GetProxyIP.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_GetProxyIP.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_GetProxyIP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_GetProxyIP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.B_GetProxyIP.Image = My.Resources.Resources.refreshProxy19
        Me.B_GetProxyIP.Location = New System.Drawing.Point(173, 107)
        Me.B_GetProxyIP.Name = "B_GetProxyIP"
        Me.B_GetProxyIP.Size = New System.Drawing.Size(20, 20)
        Me.B_GetProxyIP.TabIndex = 110
        Me.B_GetProxyIP.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(24, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 13)
        Me.Label4.TabIndex = 109
        Me.Label4.Text = "Port:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(36, 49)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(21, 13)
        Me.Label7.TabIndex = 108
        Me.Label7.Text = "IP:"
        '
        'T_proxyPort
        '
        Me.T_proxyPort.EnabledCalc = True
        Me.T_proxyPort.FocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.T_proxyPort.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_proxyPort.ForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.T_proxyPort.Location = New System.Drawing.Point(67, 76)
        Me.T_proxyPort.MaxLength = 32767
        Me.T_proxyPort.MultiLine = False
        Me.T_proxyPort.Name = "T_proxyPort"
        Me.T_proxyPort.ReadOnly = False
        Me.T_proxyPort.Size = New System.Drawing.Size(152, 25)
        Me.T_proxyPort.TabIndex = 107
        Me.T_proxyPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_proxyPort.ToolTipTextbox = "TextBoxtoolTip"
        Me.T_proxyPort.unEnabledBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.T_proxyPort.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.T_proxyPort.unFocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.T_proxyPort.UseSystemPasswordChar = False
        Me.T_proxyPort.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_proxyPort.WaterMarkText = "Water Mark"
        '
        'T_proxyIP
        '
        Me.T_proxyIP.EnabledCalc = True
        Me.T_proxyIP.FocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.T_proxyIP.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_proxyIP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.T_proxyIP.Location = New System.Drawing.Point(67, 45)
        Me.T_proxyIP.MaxLength = 32767
        Me.T_proxyIP.MultiLine = False
        Me.T_proxyIP.Name = "T_proxyIP"
        Me.T_proxyIP.ReadOnly = False
        Me.T_proxyIP.Size = New System.Drawing.Size(152, 25)
        Me.T_proxyIP.TabIndex = 106
        Me.T_proxyIP.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_proxyIP.ToolTipTextbox = "TextBoxtoolTip"
        Me.T_proxyIP.unEnabledBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.T_proxyIP.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.T_proxyIP.unFocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.T_proxyIP.UseSystemPasswordChar = False
        Me.T_proxyIP.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_proxyIP.WaterMarkText = "Water Mark"
        '
        'CBox_ProxyProviders
        '
        Me.CBox_ProxyProviders.BackColor = System.Drawing.Color.Transparent
        Me.CBox_ProxyProviders.BaseColour = System.Drawing.Color.White
        Me.CBox_ProxyProviders.BorderColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBox_ProxyProviders.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CBox_ProxyProviders.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBox_ProxyProviders.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.CBox_ProxyProviders.FontColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.CBox_ProxyProviders.FormattingEnabled = True
        Me.CBox_ProxyProviders.LineColour = System.Drawing.Color.White
        Me.CBox_ProxyProviders.Location = New System.Drawing.Point(67, 13)
        Me.CBox_ProxyProviders.Name = "CBox_ProxyProviders"
        Me.CBox_ProxyProviders.Size = New System.Drawing.Size(152, 26)
        Me.CBox_ProxyProviders.SqaureColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CBox_ProxyProviders.SqaureHoverColour = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.CBox_ProxyProviders.StartIndex = 0
        Me.CBox_ProxyProviders.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(7, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 13)
        Me.Label8.TabIndex = 105
        Me.Label8.Text = "Server:"
        '
        'Togle_UseProxy
        '
        Me.Togle_UseProxy.CheckboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Togle_UseProxy.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.Togle_UseProxy.Checked = False
        Me.Togle_UseProxy.CheckImage = resources.GetString("Togle_UseProxy.CheckImage")
        Me.Togle_UseProxy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Togle_UseProxy.EnabledCalc = True
        Me.Togle_UseProxy.Location = New System.Drawing.Point(8, 43)
        Me.Togle_UseProxy.Name = "Togle_UseProxy"
        Me.Togle_UseProxy.Size = New System.Drawing.Size(89, 18)
        Me.Togle_UseProxy.TabIndex = 0
        Me.Togle_UseProxy.Text = "Use Proxy"
        Me.Togle_UseProxy.TextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.Togle_UseProxy.unEnabledCheckboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Togle_UseProxy.unEnabledCheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.Togle_UseProxy.unEnabledCheckImage = resources.GetString("Togle_UseProxy.unEnabledCheckImage")
        Me.Togle_UseProxy.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(215, Byte), Integer))
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.FlowLayoutPanel1)
        Me.TabPage4.ImageIndex = 4
        Me.TabPage4.Location = New System.Drawing.Point(47, 4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(400, 491)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Logins"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.FlowLayoutPanel1.Controls.Add(Me.P_Dropbox)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_Mediafire)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_Yandex)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_Zoho)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_pCloud)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_Solnenex)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_Box)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_Koofr)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_CloudMe)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_4Shared)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_SmartFile)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_HiDrive)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_DriveOnWeb)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_PowerFolder)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_OpenDrive)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_OwnDrive)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_MagentaCLOUD)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_StorageMadeEasy)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_MyDrive)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_SwissDisk)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_Woelkli)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_Zaclys)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_oCloud)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_Filesfm)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_PicturePush)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_TeraCloud)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_Cloudinary)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_AllwayCloud)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_AllSync)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_UpThere)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_Hostr)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_RGHost)
        Me.FlowLayoutPanel1.Controls.Add(Me.P_Gett)
        Me.FlowLayoutPanel1.Controls.Add(Me.ExpandCollapsePanel1)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(400, 491)
        Me.FlowLayoutPanel1.TabIndex = 104
        '
        'P_Dropbox
        '
        Me.P_Dropbox.BackColor = System.Drawing.Color.White
        Me.P_Dropbox.BackgroundGradientColor1 = System.Drawing.Color.White
        Me.P_Dropbox.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_Dropbox.BorderColor = System.Drawing.Color.Gray
        Me.P_Dropbox.Controls.Add(Me.B_Dropbox)
        Me.P_Dropbox.Controls.Add(Me.T_Dropbox_Token)
        Me.P_Dropbox.Expanded = False
        Me.P_Dropbox.ExpandedSize = New System.Drawing.Size(182, 105)
        Me.P_Dropbox.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_Dropbox.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_Dropbox.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_Dropbox.HeaderHasBackColor = True
        Me.P_Dropbox.HeaderHotIcon = CType(resources.GetObject("P_Dropbox.HeaderHotIcon"), System.Drawing.Image)
        Me.P_Dropbox.HeaderIcon = My.Resources.Resources.Dropbox_16
        Me.P_Dropbox.HeaderText = "Dropbox.com"
        Me.P_Dropbox.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_Dropbox.IconCollapse = CType(resources.GetObject("P_Dropbox.IconCollapse"), System.Drawing.Image)
        Me.P_Dropbox.IconExpand = CType(resources.GetObject("P_Dropbox.IconExpand"), System.Drawing.Image)
        Me.P_Dropbox.Location = New System.Drawing.Point(3, 3)
        Me.P_Dropbox.Name = "P_Dropbox"
        Me.P_Dropbox.RoundCornerRadius = 8
        Me.P_Dropbox.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.RoundBottomRight
        Me.P_Dropbox.SeparatorColor = System.Drawing.Color.Gray
        Me.P_Dropbox.Size = New System.Drawing.Size(182, 25)
        Me.P_Dropbox.TabIndex = 0
        '
        'B_Dropbox
        '
        Me.B_Dropbox.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Dropbox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Dropbox.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Dropbox.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_Dropbox.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Dropbox.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Dropbox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_Dropbox.Location = New System.Drawing.Point(45, 66)
        Me.B_Dropbox.Name = "B_Dropbox"
        Me.B_Dropbox.Size = New System.Drawing.Size(91, 26)
        Me.B_Dropbox.TabIndex = 89
        Me.B_Dropbox.Text = "Login"
        Me.B_Dropbox.UseVisualStyleBackColor = False
        '
        'T_Dropbox_Token
        '
        Me.T_Dropbox_Token.AutoCompleteCustomSource = Nothing
        Me.T_Dropbox_Token.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Dropbox_Token.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Dropbox_Token.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Dropbox_Token.ButtonBorderSize = 0
        Me.T_Dropbox_Token.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Dropbox_Token.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Dropbox_Token.ButtonVisible = True
        Me.T_Dropbox_Token.FilledButtonImage = My.Resources.Resources.Dropbox_16
        Me.T_Dropbox_Token.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Dropbox_Token.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Dropbox_Token.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Dropbox_Token.Location = New System.Drawing.Point(7, 31)
        Me.T_Dropbox_Token.MaxLength = 32767
        Me.T_Dropbox_Token.MultiLine = False
        Me.T_Dropbox_Token.Name = "T_Dropbox_Token"
        Me.T_Dropbox_Token.ReadOnly = False
        Me.T_Dropbox_Token.Size = New System.Drawing.Size(168, 29)
        Me.T_Dropbox_Token.TabIndex = 0
        Me.T_Dropbox_Token.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Dropbox_Token.ToolTipButton = "Get Your AccessToken"
        Me.T_Dropbox_Token.ToolTipTextbox = ""
        Me.T_Dropbox_Token.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Dropbox_Token.UseSystemPasswordChar = False
        Me.T_Dropbox_Token.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Dropbox_Token.WaterMarkText = "Get AccessToken..."
        '
        'P_Mediafire
        '
        Me.P_Mediafire.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_Mediafire.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_Mediafire.BorderColor = System.Drawing.Color.Gray
        Me.P_Mediafire.Controls.Add(Me.B_Mediafire)
        Me.P_Mediafire.Controls.Add(Me.T_Mediafire_Pass)
        Me.P_Mediafire.Controls.Add(Me.T_Mediafire_User)
        Me.P_Mediafire.Expanded = False
        Me.P_Mediafire.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_Mediafire.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_Mediafire.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_Mediafire.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_Mediafire.HeaderHasBackColor = True
        Me.P_Mediafire.HeaderHotIcon = CType(resources.GetObject("P_Mediafire.HeaderHotIcon"), System.Drawing.Image)
        Me.P_Mediafire.HeaderIcon = My.Resources.Resources.Mediafire_16
        Me.P_Mediafire.HeaderText = "Mediafire.com"
        Me.P_Mediafire.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_Mediafire.IconCollapse = CType(resources.GetObject("P_Mediafire.IconCollapse"), System.Drawing.Image)
        Me.P_Mediafire.IconExpand = CType(resources.GetObject("P_Mediafire.IconExpand"), System.Drawing.Image)
        Me.P_Mediafire.Location = New System.Drawing.Point(191, 3)
        Me.P_Mediafire.Name = "P_Mediafire"
        Me.P_Mediafire.RoundCornerRadius = 8
        Me.P_Mediafire.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.RoundBottomRight
        Me.P_Mediafire.SeparatorColor = System.Drawing.Color.Gray
        Me.P_Mediafire.Size = New System.Drawing.Size(182, 25)
        Me.P_Mediafire.TabIndex = 1
        '
        'B_Mediafire
        '
        Me.B_Mediafire.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Mediafire.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Mediafire.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Mediafire.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_Mediafire.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Mediafire.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Mediafire.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_Mediafire.Location = New System.Drawing.Point(46, 101)
        Me.B_Mediafire.Name = "B_Mediafire"
        Me.B_Mediafire.Size = New System.Drawing.Size(91, 26)
        Me.B_Mediafire.TabIndex = 90
        Me.B_Mediafire.Text = "Login"
        Me.B_Mediafire.UseVisualStyleBackColor = False
        '
        'T_Mediafire_Pass
        '
        Me.T_Mediafire_Pass.AutoCompleteCustomSource = Nothing
        Me.T_Mediafire_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Mediafire_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Mediafire_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Mediafire_Pass.ButtonBorderSize = 0
        Me.T_Mediafire_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Mediafire_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Mediafire_Pass.ButtonVisible = False
        Me.T_Mediafire_Pass.FilledButtonImage = My.Resources.Resources.Mediafire_16
        Me.T_Mediafire_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Mediafire_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Mediafire_Pass.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Mediafire_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_Mediafire_Pass.MaxLength = 32767
        Me.T_Mediafire_Pass.MultiLine = False
        Me.T_Mediafire_Pass.Name = "T_Mediafire_Pass"
        Me.T_Mediafire_Pass.ReadOnly = False
        Me.T_Mediafire_Pass.Size = New System.Drawing.Size(168, 29)
        Me.T_Mediafire_Pass.TabIndex = 2
        Me.T_Mediafire_Pass.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Mediafire_Pass.ToolTipButton = ""
        Me.T_Mediafire_Pass.ToolTipTextbox = "Password"
        Me.T_Mediafire_Pass.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Mediafire_Pass.UseSystemPasswordChar = False
        Me.T_Mediafire_Pass.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Mediafire_Pass.WaterMarkText = "Password..."
        '
        'T_Mediafire_User
        '
        Me.T_Mediafire_User.AutoCompleteCustomSource = Nothing
        Me.T_Mediafire_User.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Mediafire_User.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Mediafire_User.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Mediafire_User.ButtonBorderSize = 0
        Me.T_Mediafire_User.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Mediafire_User.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Mediafire_User.ButtonVisible = False
        Me.T_Mediafire_User.FilledButtonImage = My.Resources.Resources.Mediafire_16
        Me.T_Mediafire_User.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Mediafire_User.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Mediafire_User.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Mediafire_User.Location = New System.Drawing.Point(7, 31)
        Me.T_Mediafire_User.MaxLength = 32767
        Me.T_Mediafire_User.MultiLine = False
        Me.T_Mediafire_User.Name = "T_Mediafire_User"
        Me.T_Mediafire_User.ReadOnly = False
        Me.T_Mediafire_User.Size = New System.Drawing.Size(168, 29)
        Me.T_Mediafire_User.TabIndex = 1
        Me.T_Mediafire_User.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Mediafire_User.ToolTipButton = ""
        Me.T_Mediafire_User.ToolTipTextbox = "Username"
        Me.T_Mediafire_User.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Mediafire_User.UseSystemPasswordChar = False
        Me.T_Mediafire_User.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Mediafire_User.WaterMarkText = "Username..."
        '
        'P_Yandex
        '
        Me.P_Yandex.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_Yandex.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_Yandex.BorderColor = System.Drawing.Color.Gray
        Me.P_Yandex.Controls.Add(Me.B_Yandex)
        Me.P_Yandex.Controls.Add(Me.T_Yandex_Token)
        Me.P_Yandex.Expanded = False
        Me.P_Yandex.ExpandedSize = New System.Drawing.Size(182, 105)
        Me.P_Yandex.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_Yandex.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_Yandex.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_Yandex.HeaderHasBackColor = True
        Me.P_Yandex.HeaderHotIcon = CType(resources.GetObject("P_Yandex.HeaderHotIcon"), System.Drawing.Image)
        Me.P_Yandex.HeaderIcon = My.Resources.Resources.yandex_16
        Me.P_Yandex.HeaderText = "Yandex.com"
        Me.P_Yandex.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_Yandex.IconCollapse = CType(resources.GetObject("P_Yandex.IconCollapse"), System.Drawing.Image)
        Me.P_Yandex.IconExpand = CType(resources.GetObject("P_Yandex.IconExpand"), System.Drawing.Image)
        Me.P_Yandex.Location = New System.Drawing.Point(3, 34)
        Me.P_Yandex.Name = "P_Yandex"
        Me.P_Yandex.RoundCornerRadius = 8
        Me.P_Yandex.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.RoundBottomRight
        Me.P_Yandex.SeparatorColor = System.Drawing.Color.Gray
        Me.P_Yandex.Size = New System.Drawing.Size(182, 25)
        Me.P_Yandex.TabIndex = 2
        Me.P_Yandex.Text = "ExpandCollapsePanel3"
        '
        'B_Yandex
        '
        Me.B_Yandex.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Yandex.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Yandex.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Yandex.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_Yandex.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Yandex.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Yandex.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_Yandex.Location = New System.Drawing.Point(45, 66)
        Me.B_Yandex.Name = "B_Yandex"
        Me.B_Yandex.Size = New System.Drawing.Size(91, 26)
        Me.B_Yandex.TabIndex = 91
        Me.B_Yandex.Text = "Login"
        Me.B_Yandex.UseVisualStyleBackColor = False
        '
        'T_Yandex_Token
        '
        Me.T_Yandex_Token.AutoCompleteCustomSource = Nothing
        Me.T_Yandex_Token.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Yandex_Token.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Yandex_Token.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Yandex_Token.ButtonBorderSize = 0
        Me.T_Yandex_Token.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Yandex_Token.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Yandex_Token.ButtonVisible = True
        Me.T_Yandex_Token.FilledButtonImage = My.Resources.Resources.yandex_16
        Me.T_Yandex_Token.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Yandex_Token.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Yandex_Token.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Yandex_Token.Location = New System.Drawing.Point(7, 31)
        Me.T_Yandex_Token.MaxLength = 32767
        Me.T_Yandex_Token.MultiLine = False
        Me.T_Yandex_Token.Name = "T_Yandex_Token"
        Me.T_Yandex_Token.ReadOnly = False
        Me.T_Yandex_Token.Size = New System.Drawing.Size(168, 29)
        Me.T_Yandex_Token.TabIndex = 90
        Me.T_Yandex_Token.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Yandex_Token.ToolTipButton = "Get Your AccessToken"
        Me.T_Yandex_Token.ToolTipTextbox = ""
        Me.T_Yandex_Token.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Yandex_Token.UseSystemPasswordChar = False
        Me.T_Yandex_Token.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Yandex_Token.WaterMarkText = "Get AccessToken..."
        '
        'P_Zoho
        '
        Me.P_Zoho.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_Zoho.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_Zoho.BorderColor = System.Drawing.Color.Gray
        Me.P_Zoho.Controls.Add(Me.B_Zoho)
        Me.P_Zoho.Controls.Add(Me.T_Zoho_Token)
        Me.P_Zoho.Expanded = False
        Me.P_Zoho.ExpandedSize = New System.Drawing.Size(182, 105)
        Me.P_Zoho.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_Zoho.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_Zoho.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_Zoho.HeaderHasBackColor = True
        Me.P_Zoho.HeaderHotIcon = CType(resources.GetObject("P_Zoho.HeaderHotIcon"), System.Drawing.Image)
        Me.P_Zoho.HeaderIcon = My.Resources.Resources.zoho_16
        Me.P_Zoho.HeaderText = "Zoho.com"
        Me.P_Zoho.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_Zoho.IconCollapse = CType(resources.GetObject("P_Zoho.IconCollapse"), System.Drawing.Image)
        Me.P_Zoho.IconExpand = CType(resources.GetObject("P_Zoho.IconExpand"), System.Drawing.Image)
        Me.P_Zoho.Location = New System.Drawing.Point(191, 34)
        Me.P_Zoho.Name = "P_Zoho"
        Me.P_Zoho.RoundCornerRadius = 8
        Me.P_Zoho.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.RoundBottomRight
        Me.P_Zoho.SeparatorColor = System.Drawing.Color.Gray
        Me.P_Zoho.Size = New System.Drawing.Size(182, 25)
        Me.P_Zoho.TabIndex = 3
        Me.P_Zoho.Text = "ExpandCollapsePanel4"
        '
        'B_Zoho
        '
        Me.B_Zoho.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Zoho.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Zoho.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Zoho.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_Zoho.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Zoho.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Zoho.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_Zoho.Location = New System.Drawing.Point(45, 66)
        Me.B_Zoho.Name = "B_Zoho"
        Me.B_Zoho.Size = New System.Drawing.Size(91, 26)
        Me.B_Zoho.TabIndex = 93
        Me.B_Zoho.Text = "Login"
        Me.B_Zoho.UseVisualStyleBackColor = False
        '
        'T_Zoho_Token
        '
        Me.T_Zoho_Token.AutoCompleteCustomSource = Nothing
        Me.T_Zoho_Token.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Zoho_Token.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Zoho_Token.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Zoho_Token.ButtonBorderSize = 0
        Me.T_Zoho_Token.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Zoho_Token.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Zoho_Token.ButtonVisible = True
        Me.T_Zoho_Token.FilledButtonImage = My.Resources.Resources.zoho_16
        Me.T_Zoho_Token.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Zoho_Token.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Zoho_Token.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Zoho_Token.Location = New System.Drawing.Point(7, 31)
        Me.T_Zoho_Token.MaxLength = 32767
        Me.T_Zoho_Token.MultiLine = False
        Me.T_Zoho_Token.Name = "T_Zoho_Token"
        Me.T_Zoho_Token.ReadOnly = False
        Me.T_Zoho_Token.Size = New System.Drawing.Size(168, 29)
        Me.T_Zoho_Token.TabIndex = 92
        Me.T_Zoho_Token.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Zoho_Token.ToolTipButton = "Get Your AccessToken"
        Me.T_Zoho_Token.ToolTipTextbox = ""
        Me.T_Zoho_Token.UnFilledButtonImage = My.Resources.Resources.linking_16
        Me.T_Zoho_Token.UseSystemPasswordChar = False
        Me.T_Zoho_Token.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Zoho_Token.WaterMarkText = "Get AccessToken..."
        '
        'P_pCloud
        '
        Me.P_pCloud.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.P_pCloud.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.P_pCloud.BorderColor = System.Drawing.Color.Gray
        Me.P_pCloud.Controls.Add(Me.B_pCloud)
        Me.P_pCloud.Controls.Add(Me.T_Pcloud_Pass)
        Me.P_pCloud.Controls.Add(Me.T_Pcloud_User)
        Me.P_pCloud.Expanded = False
        Me.P_pCloud.ExpandedSize = New System.Drawing.Size(182, 136)
        Me.P_pCloud.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.P_pCloud.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_pCloud.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.P_pCloud.HeaderHasBackColor = True
        Me.P_pCloud.HeaderHotIcon = CType(resources.GetObject("P_pCloud.HeaderHotIcon"), System.Drawing.Image)
        Me.P_pCloud.HeaderIcon = My.Resources.Resources.pcloud_16
        Me.P_pCloud.HeaderText = "pCloud.com"
        Me.P_pCloud.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.P_pCloud.IconCollapse = CType(resources.GetObject("P_pCloud.IconCollapse"), System.Drawing.Image)
        Me.P_pCloud.IconExpand = CType(resources.GetObject("P_pCloud.IconExpand"), System.Drawing.Image)
        Me.P_pCloud.Location = New System.Drawing.Point(3, 65)
        Me.P_pCloud.Name = "P_pCloud"
        Me.P_pCloud.RoundCornerRadius = 8
        Me.P_pCloud.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.RoundBottomRight
        Me.P_pCloud.SeparatorColor = System.Drawing.Color.Gray
        Me.P_pCloud.Size = New System.Drawing.Size(182, 25)
        Me.P_pCloud.TabIndex = 4
        '
        'B_pCloud
        '
        Me.B_pCloud.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_pCloud.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_pCloud.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_pCloud.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_pCloud.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_pCloud.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_pCloud.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_pCloud.Location = New System.Drawing.Point(46, 101)
        Me.B_pCloud.Name = "B_pCloud"
        Me.B_pCloud.Size = New System.Drawing.Size(91, 26)
        Me.B_pCloud.TabIndex = 93
        Me.B_pCloud.Text = "Login"
        Me.B_pCloud.UseVisualStyleBackColor = False
        '
        'T_Pcloud_Pass
        '
        Me.T_Pcloud_Pass.AutoCompleteCustomSource = Nothing
        Me.T_Pcloud_Pass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Pcloud_Pass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Pcloud_Pass.ButtonBorderColor = System.Drawing.Color.White
        Me.T_Pcloud_Pass.ButtonBorderSize = 0
        Me.T_Pcloud_Pass.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Pcloud_Pass.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Pcloud_Pass.ButtonVisible = False
        Me.T_Pcloud_Pass.FilledButtonImage = My.Resources.Resources.pcloud_16
        Me.T_Pcloud_Pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Pcloud_Pass.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Pcloud_Pass.HoverButtonImage = My.Resources.Resources.linking_16
        Me.T_Pcloud_Pass.Location = New System.Drawing.Point(7, 66)
        Me.T_Pcloud_Pass.MaxLength = 32767
        Me.T_Pcloud_Pass.MultiLine = False
        Me.T_Pcloud_Pass.Name = "T_Pcloud_Pass"
        Me.T_Pcloud_Pass.ReadOnly = False

    End Sub

End Class
