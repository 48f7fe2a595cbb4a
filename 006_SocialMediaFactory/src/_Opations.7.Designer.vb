Partial Class _Opations
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        '
        'CB_NotificationsEnabled
        '
        Me.CB_NotificationsEnabled.Name = "CB_NotificationsEnabled"
        Me.CB_NotificationsEnabled.Size = New System.Drawing.Size(132, 17)
        Me.CB_NotificationsEnabled.TabIndex = 90
        Me.CB_NotificationsEnabled.Text = "Enable Notifications"
        '
        'T_Duration
        '
        Me.T_Duration.BallBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.T_Duration.BallDownColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Duration.BallUpColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Duration.BarColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.T_Duration.FilledTrackColour = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.T_Duration.FilledTrackLineColor = System.Drawing.Color.Black
        Me.T_Duration.JumpToMouse = True
        Me.T_Duration.Location = New System.Drawing.Point(116, 75)
        Me.T_Duration.Maximum = 10
        Me.T_Duration.Minimum = 0
        Me.T_Duration.MinimumSize = New System.Drawing.Size(37, 22)
        Me.T_Duration.Name = "T_Duration"
        Me.T_Duration.ShowFilledTrackLine = False
        Me.T_Duration.Size = New System.Drawing.Size(132, 40)
        Me.T_Duration.TabIndex = 89
        Me.T_Duration.Value = 1
        Me.T_Duration.ValueColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.T_Duration.ValueDivison = RenneLin.TrackBar.FlatTrackBar.ValueDivisor.UltraLarge
        Me.T_Duration.ValueShowString = True
        Me.T_Duration.ValueToSet = 1.0!
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(8, 157)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 88
        Me.Label3.Text = "Direction:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(8, 123)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 87
        Me.Label2.Text = "Animation:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(8, 91)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 86
        Me.Label1.Text = "Duration:"
        '
        'CoB_Direction
        '
        Me.CoB_Direction.BackColor = System.Drawing.Color.Transparent
        Me.CoB_Direction.BaseColour = System.Drawing.Color.White
        Me.CoB_Direction.BorderColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CoB_Direction.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CoB_Direction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoB_Direction.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.CoB_Direction.FontColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.CoB_Direction.FormattingEnabled = True
        Me.CoB_Direction.LineColour = System.Drawing.Color.White
        Me.CoB_Direction.Location = New System.Drawing.Point(116, 153)
        Me.CoB_Direction.Name = "CoB_Direction"
        Me.CoB_Direction.Size = New System.Drawing.Size(132, 26)
        Me.CoB_Direction.SqaureColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CoB_Direction.SqaureHoverColour = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.CoB_Direction.StartIndex = 0
        Me.CoB_Direction.TabIndex = 2
        '
        'CoB_Animation
        '
        Me.CoB_Animation.BackColor = System.Drawing.Color.Transparent
        Me.CoB_Animation.BaseColour = System.Drawing.Color.White
        Me.CoB_Animation.BorderColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CoB_Animation.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CoB_Animation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoB_Animation.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.CoB_Animation.FontColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.CoB_Animation.FormattingEnabled = True
        Me.CoB_Animation.LineColour = System.Drawing.Color.White
        Me.CoB_Animation.Location = New System.Drawing.Point(116, 121)
        Me.CoB_Animation.Name = "CoB_Animation"
        Me.CoB_Animation.Size = New System.Drawing.Size(132, 26)
        Me.CoB_Animation.SqaureColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CoB_Animation.SqaureHoverColour = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.CoB_Animation.StartIndex = 0
        Me.CoB_Animation.TabIndex = 1
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage6.Controls.Add(Me.Switch_IntrntSped)
        Me.TabPage6.Controls.Add(Me.G_IntrntSped)
        Me.TabPage6.ImageIndex = 6
        Me.TabPage6.Location = New System.Drawing.Point(47, 4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(400, 491)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Network Meter"
        '
        'Switch_IntrntSped
        '
        Me.Switch_IntrntSped.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Switch_IntrntSped.CheckColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Switch_IntrntSped.Checked = False
        Me.Switch_IntrntSped.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Switch_IntrntSped.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.Switch_IntrntSped.Location = New System.Drawing.Point(120, 52)
        Me.Switch_IntrntSped.Name = "Switch_IntrntSped"
        Me.Switch_IntrntSped.Size = New System.Drawing.Size(163, 17)
        Me.Switch_IntrntSped.TabIndex = 99
        Me.Switch_IntrntSped.Text = "Internet Speed Monitor"
        '
        'G_IntrntSped
        '
        Me.G_IntrntSped.BackColor = System.Drawing.Color.Transparent
        Me.G_IntrntSped.Controls.Add(Me.CB_Adapters)
        Me.G_IntrntSped.Controls.Add(Me.GroupBoxWithTitle4)
        Me.G_IntrntSped.Controls.Add(Me.Label6)
        Me.G_IntrntSped.GroupboxBorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.G_IntrntSped.Location = New System.Drawing.Point(12, 75)
        Me.G_IntrntSped.MinimumSize = New System.Drawing.Size(136, 50)
        Me.G_IntrntSped.Name = "G_IntrntSped"
        Me.G_IntrntSped.Padding = New System.Windows.Forms.Padding(5, 28, 5, 5)
        Me.G_IntrntSped.Size = New System.Drawing.Size(376, 259)
        Me.G_IntrntSped.TabIndex = 96
        Me.G_IntrntSped.Text = "Monitor Options"
        Me.G_IntrntSped.TitleboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.G_IntrntSped.TitleboxBorderColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.G_IntrntSped.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.G_IntrntSped.TitleTextAlignment = System.Drawing.StringAlignment.Center
        Me.G_IntrntSped.TitleTextFont = New System.Drawing.Font("Tahoma", 9.0!)
        Me.G_IntrntSped.Visible = False
        '
        'CB_Adapters
        '
        Me.CB_Adapters.BackColor = System.Drawing.Color.Transparent
        Me.CB_Adapters.BaseColour = System.Drawing.Color.White
        Me.CB_Adapters.BorderColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CB_Adapters.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CB_Adapters.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Adapters.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.CB_Adapters.FontColour = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.CB_Adapters.FormattingEnabled = True
        Me.CB_Adapters.LineColour = System.Drawing.Color.White
        Me.CB_Adapters.Location = New System.Drawing.Point(52, 59)
        Me.CB_Adapters.Name = "CB_Adapters"
        Me.CB_Adapters.Size = New System.Drawing.Size(316, 26)
        Me.CB_Adapters.SqaureColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CB_Adapters.SqaureHoverColour = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.CB_Adapters.StartIndex = 0
        Me.CB_Adapters.TabIndex = 96
        '
        'GroupBoxWithTitle4
        '
        Me.GroupBoxWithTitle4.BackColor = System.Drawing.Color.White
        Me.GroupBoxWithTitle4.Controls.Add(Me.Label9)
        Me.GroupBoxWithTitle4.Controls.Add(Me.T_upload)
        Me.GroupBoxWithTitle4.Controls.Add(Me.Label10)
        Me.GroupBoxWithTitle4.Controls.Add(Me.T_download)
        Me.GroupBoxWithTitle4.GroupboxBorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GroupBoxWithTitle4.Location = New System.Drawing.Point(108, 103)
        Me.GroupBoxWithTitle4.MinimumSize = New System.Drawing.Size(136, 50)
        Me.GroupBoxWithTitle4.Name = "GroupBoxWithTitle4"
        Me.GroupBoxWithTitle4.Padding = New System.Windows.Forms.Padding(5, 28, 5, 5)
        Me.GroupBoxWithTitle4.Size = New System.Drawing.Size(260, 136)
        Me.GroupBoxWithTitle4.TabIndex = 95
        Me.GroupBoxWithTitle4.Text = "Meter"
        Me.GroupBoxWithTitle4.TitleboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GroupBoxWithTitle4.TitleboxBorderColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GroupBoxWithTitle4.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GroupBoxWithTitle4.TitleTextAlignment = System.Drawing.StringAlignment.Center
        Me.GroupBoxWithTitle4.TitleTextFont = New System.Drawing.Font("Tahoma", 9.0!)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(8, 54)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(91, 13)
        Me.Label9.TabIndex = 91
        Me.Label9.Text = "Download Speed:"
        '
        'T_upload
        '
        Me.T_upload.EnabledCalc = True
        Me.T_upload.FocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.T_upload.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_upload.ForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.T_upload.Location = New System.Drawing.Point(116, 82)
        Me.T_upload.MaxLength = 32767
        Me.T_upload.MultiLine = False
        Me.T_upload.Name = "T_upload"
        Me.T_upload.ReadOnly = False
        Me.T_upload.Size = New System.Drawing.Size(130, 29)
        Me.T_upload.TabIndex = 94
        Me.T_upload.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_upload.ToolTipTextbox = "TextBoxtoolTip"
        Me.T_upload.unEnabledBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.T_upload.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.T_upload.unFocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.T_upload.UseSystemPasswordChar = False
        Me.T_upload.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_upload.WaterMarkText = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(8, 88)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 13)
        Me.Label10.TabIndex = 92
        Me.Label10.Text = "Upload Speed:"
        '
        'T_download
        '
        Me.T_download.EnabledCalc = True
        Me.T_download.FocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.T_download.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_download.ForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.T_download.Location = New System.Drawing.Point(116, 47)
        Me.T_download.MaxLength = 32767
        Me.T_download.MultiLine = False
        Me.T_download.Name = "T_download"
        Me.T_download.ReadOnly = False
        Me.T_download.Size = New System.Drawing.Size(130, 29)
        Me.T_download.TabIndex = 93
        Me.T_download.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_download.ToolTipTextbox = "TextBoxtoolTip"
        Me.T_download.unEnabledBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.T_download.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.T_download.unFocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.T_download.UseSystemPasswordChar = False
        Me.T_download.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_download.WaterMarkText = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(13, 37)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 13)
        Me.Label6.TabIndex = 90
        Me.Label6.Text = "Network Adapters:"
        '
        'TabPage12
        '
        Me.TabPage12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabPage12.Controls.Add(Me.GroupBoxWithTitle9)
        Me.TabPage12.ImageIndex = 7
        Me.TabPage12.Location = New System.Drawing.Point(47, 4)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(400, 491)
        Me.TabPage12.TabIndex = 6
        Me.TabPage12.Text = "FileUploader"
        '
        'GroupBoxWithTitle9
        '
        Me.GroupBoxWithTitle9.BackColor = System.Drawing.Color.White
        Me.GroupBoxWithTitle9.Controls.Add(Me.CB_FileServers)
        Me.GroupBoxWithTitle9.Controls.Add(Me.Label20)
        Me.GroupBoxWithTitle9.GroupboxBorderColor = System.Drawing.Color.LightGray
        Me.GroupBoxWithTitle9.Location = New System.Drawing.Point(16, 18)
        Me.GroupBoxWithTitle9.Margin = New System.Windows.Forms.Padding(7)
        Me.GroupBoxWithTitle9.MinimumSize = New System.Drawing.Size(136, 50)
        Me.GroupBoxWithTitle9.Name = "GroupBoxWithTitle9"
        Me.GroupBoxWithTitle9.Padding = New System.Windows.Forms.Padding(5, 28, 5, 5)
        Me.GroupBoxWithTitle9.Size = New System.Drawing.Size(280, 72)
        Me.GroupBoxWithTitle9.TabIndex = 113
        Me.GroupBoxWithTitle9.Text = "File Destination"
        Me.GroupBoxWithTitle9.TitleboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GroupBoxWithTitle9.TitleboxBorderColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GroupBoxWithTitle9.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GroupBoxWithTitle9.TitleTextAlignment = System.Drawing.StringAlignment.Center
        Me.GroupBoxWithTitle9.TitleTextFont = New System.Drawing.Font("Tahoma", 9.0!)
        '
        'CB_FileServers
        '
        Me.CB_FileServers.BackColor = System.Drawing.Color.Transparent
        Me.CB_FileServers.BaseColour = System.Drawing.Color.White
        Me.CB_FileServers.BorderColour = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.CB_FileServers.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CB_FileServers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_FileServers.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.CB_FileServers.FontColour = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.CB_FileServers.FormattingEnabled = True
        Me.CB_FileServers.LineColour = System.Drawing.Color.White
        Me.CB_FileServers.Location = New System.Drawing.Point(68, 31)
        Me.CB_FileServers.Name = "CB_FileServers"
        Me.CB_FileServers.Size = New System.Drawing.Size(178, 26)
        Me.CB_FileServers.SqaureColour = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.CB_FileServers.SqaureHoverColour = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CB_FileServers.StartIndex = 0
        Me.CB_FileServers.TabIndex = 107
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(19, 38)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(43, 13)
        Me.Label20.TabIndex = 102
        Me.Label20.Text = "Server:"
        '
        '_Opations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(455, 530)
        Me.Controls.Add(Me.ImageTabControl1)
        Me.Controls.Add(Me.P_TITLE)
        Me.Controls.Add(Me.P_d)
        Me.Controls.Add(Me.P_u)
        Me.Controls.Add(Me.P_r)
        Me.Controls.Add(Me.P_l)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "_Opations"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.P_TITLE.ResumeLayout(False)
        Me.P_TITLE.PerformLayout()
        Me.ImageTabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBoxWithTitle7.ResumeLayout(False)
        Me.GroupBoxWithTitle7.PerformLayout()
        Me.GroupBoxWithTitle5.ResumeLayout(False)
        Me.ImageTabControl2.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.GroupBoxWithTitle3.ResumeLayout(False)
        Me.GroupBoxWithTitle3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBoxWithTitle8.ResumeLayout(False)
        Me.GroupBoxWithTitle8.PerformLayout()
        Me.GroupBoxWithTitle6.ResumeLayout(False)
        Me.GroupBoxWithTitle6.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBoxWithTitle2.ResumeLayout(False)
        Me.P_Proxy.ResumeLayout(False)
        Me.P_Proxy.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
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
        Me.P_Hostr.ResumeLayout(False)
        Me.P_RGHost.ResumeLayout(False)
        Me.P_Gett.ResumeLayout(False)
        Me.ExpandCollapsePanel1.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBoxWithTitle1.ResumeLayout(False)
        Me.GroupBoxWithTitle1.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.G_IntrntSped.ResumeLayout(False)
        Me.G_IntrntSped.PerformLayout()
        Me.GroupBoxWithTitle4.ResumeLayout(False)
        Me.GroupBoxWithTitle4.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.GroupBoxWithTitle9.ResumeLayout(False)
        Me.GroupBoxWithTitle9.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
