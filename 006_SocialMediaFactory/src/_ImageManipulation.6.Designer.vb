Partial Class _ImageManipulation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(_ImageManipulation))
        '
        'T_Pixelate_Height
        '
        Me.T_Pixelate_Height.UnFilledButtonImage = CType(resources.GetObject("T_Pixelate_Height.UnFilledButtonImage"), System.Drawing.Image)
        Me.T_Pixelate_Height.UseSystemPasswordChar = False
        Me.T_Pixelate_Height.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Pixelate_Height.WaterMarkText = "Height"
        '
        'T_Pixelate_Width
        '
        Me.T_Pixelate_Width.AutoCompleteCustomSource = Nothing
        Me.T_Pixelate_Width.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Pixelate_Width.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Pixelate_Width.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_Pixelate_Width.ButtonBorderSize = 1
        Me.T_Pixelate_Width.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        Me.T_Pixelate_Width.ButtonMouseOverBackColor = System.Drawing.Color.Red
        Me.T_Pixelate_Width.ButtonVisible = False
        Me.T_Pixelate_Width.FilledButtonImage = CType(resources.GetObject("T_Pixelate_Width.FilledButtonImage"), System.Drawing.Image)
        Me.T_Pixelate_Width.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Pixelate_Width.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Pixelate_Width.HoverButtonImage = CType(resources.GetObject("T_Pixelate_Width.HoverButtonImage"), System.Drawing.Image)
        Me.T_Pixelate_Width.Location = New System.Drawing.Point(55, 65)
        Me.T_Pixelate_Width.MaxLength = 32767
        Me.T_Pixelate_Width.MultiLine = False
        Me.T_Pixelate_Width.Name = "T_Pixelate_Width"
        Me.T_Pixelate_Width.ReadOnly = False
        Me.T_Pixelate_Width.Size = New System.Drawing.Size(60, 25)
        Me.T_Pixelate_Width.TabIndex = 141
        Me.T_Pixelate_Width.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.T_Pixelate_Width.ToolTipButton = ""
        Me.T_Pixelate_Width.ToolTipTextbox = ""
        Me.T_Pixelate_Width.UnFilledButtonImage = CType(resources.GetObject("T_Pixelate_Width.UnFilledButtonImage"), System.Drawing.Image)
        Me.T_Pixelate_Width.UseSystemPasswordChar = False
        Me.T_Pixelate_Width.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Pixelate_Width.WaterMarkText = "Width"
        '
        'ExpandCollapsePanel26
        '
        Me.ExpandCollapsePanel26.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel26.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel26.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ExpandCollapsePanel26.Controls.Add(Me.Label32)
        Me.ExpandCollapsePanel26.Controls.Add(Me.T_Alpha_Percentage)
        Me.ExpandCollapsePanel26.Expanded = False
        Me.ExpandCollapsePanel26.ExpandedSize = New System.Drawing.Size(188, 75)
        Me.ExpandCollapsePanel26.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel26.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel26.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel26.HeaderHasBackColor = True
        Me.ExpandCollapsePanel26.HeaderHotIcon = Nothing
        Me.ExpandCollapsePanel26.HeaderIcon = Nothing
        Me.ExpandCollapsePanel26.HeaderText = "Alpha"
        Me.ExpandCollapsePanel26.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel26.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel26.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel26.IconExpand = CType(resources.GetObject("ExpandCollapsePanel26.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel26.Location = New System.Drawing.Point(197, 344)
        Me.ExpandCollapsePanel26.Name = "ExpandCollapsePanel26"
        Me.ExpandCollapsePanel26.RoundCornerRadius = 9
        Me.ExpandCollapsePanel26.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.ExpandCollapsePanel26.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ExpandCollapsePanel26.Size = New System.Drawing.Size(188, 25)
        Me.ExpandCollapsePanel26.TabIndex = 28
        Me.ExpandCollapsePanel26.Text = "ExpandCollapsePanel26"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(8, 54)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(66, 13)
        Me.Label32.TabIndex = 134
        Me.Label32.Text = "Percentage:"
        '
        'T_Alpha_Percentage
        '
        Me.T_Alpha_Percentage.BallBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.T_Alpha_Percentage.BallDownColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Alpha_Percentage.BallUpColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Alpha_Percentage.BarColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.T_Alpha_Percentage.FilledTrackColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Alpha_Percentage.FilledTrackLineColor = System.Drawing.Color.Black
        Me.T_Alpha_Percentage.JumpToMouse = True
        Me.T_Alpha_Percentage.Location = New System.Drawing.Point(72, 30)
        Me.T_Alpha_Percentage.Maximum = 10
        Me.T_Alpha_Percentage.Minimum = 0
        Me.T_Alpha_Percentage.MinimumSize = New System.Drawing.Size(37, 22)
        Me.T_Alpha_Percentage.Name = "T_Alpha_Percentage"
        Me.T_Alpha_Percentage.ShowFilledTrackLine = False
        Me.T_Alpha_Percentage.Size = New System.Drawing.Size(109, 40)
        Me.T_Alpha_Percentage.TabIndex = 133
        Me.T_Alpha_Percentage.Value = 0
        Me.T_Alpha_Percentage.ValueColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.T_Alpha_Percentage.ValueDivison = RenneLin.TrackBar.FlatTrackBar.ValueDivisor.Single
        Me.T_Alpha_Percentage.ValueShowString = True
        Me.T_Alpha_Percentage.ValueToSet = 0!
        '
        'ExpandCollapsePanel27
        '
        Me.ExpandCollapsePanel27.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel27.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel27.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ExpandCollapsePanel27.Controls.Add(Me.Label33)
        Me.ExpandCollapsePanel27.Controls.Add(Me.T_BitDepth_Value)
        Me.ExpandCollapsePanel27.Expanded = False
        Me.ExpandCollapsePanel27.ExpandedSize = New System.Drawing.Size(188, 60)
        Me.ExpandCollapsePanel27.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel27.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel27.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel27.HeaderHasBackColor = True
        Me.ExpandCollapsePanel27.HeaderHotIcon = Nothing
        Me.ExpandCollapsePanel27.HeaderIcon = Nothing
        Me.ExpandCollapsePanel27.HeaderText = "BitDepth"
        Me.ExpandCollapsePanel27.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel27.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel27.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel27.IconExpand = CType(resources.GetObject("ExpandCollapsePanel27.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel27.Location = New System.Drawing.Point(197, 375)
        Me.ExpandCollapsePanel27.Name = "ExpandCollapsePanel27"
        Me.ExpandCollapsePanel27.RoundCornerRadius = 9
        Me.ExpandCollapsePanel27.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.All
        Me.ExpandCollapsePanel27.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ExpandCollapsePanel27.Size = New System.Drawing.Size(188, 25)
        Me.ExpandCollapsePanel27.TabIndex = 29
        Me.ExpandCollapsePanel27.Text = "ExpandCollapsePanel27"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(9, 35)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(37, 13)
        Me.Label33.TabIndex = 148
        Me.Label33.Text = "Value:"
        '
        'T_BitDepth_Value
        '
        Me.T_BitDepth_Value.EnabledCalc = True
        Me.T_BitDepth_Value.FocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(120, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.T_BitDepth_Value.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_BitDepth_Value.ForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.T_BitDepth_Value.Location = New System.Drawing.Point(68, 30)
        Me.T_BitDepth_Value.MaxLength = 32767
        Me.T_BitDepth_Value.MultiLine = False
        Me.T_BitDepth_Value.Name = "T_BitDepth_Value"
        Me.T_BitDepth_Value.ReadOnly = False
        Me.T_BitDepth_Value.Size = New System.Drawing.Size(112, 25)
        Me.T_BitDepth_Value.TabIndex = 30
        Me.T_BitDepth_Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_BitDepth_Value.ToolTipTextbox = "TextBoxtoolTip"
        Me.T_BitDepth_Value.unEnabledBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.T_BitDepth_Value.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.T_BitDepth_Value.unFocusedBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.T_BitDepth_Value.UseSystemPasswordChar = False
        Me.T_BitDepth_Value.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_BitDepth_Value.WaterMarkText = ""
        '
        '_ImageManipulation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(672, 559)
        Me.Controls.Add(Me.FLP_TasksSettings)
        Me.Controls.Add(Me.FLP_Tasks)
        Me.Controls.Add(Me.P_TITLE)
        Me.Controls.Add(Me.P_d)
        Me.Controls.Add(Me.P_u)
        Me.Controls.Add(Me.P_r)
        Me.Controls.Add(Me.P_l)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "_ImageManipulation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ImageManipulation"
        Me.P_TITLE.ResumeLayout(False)
        Me.P_TITLE.PerformLayout()
        Me.FLP_Tasks.ResumeLayout(False)
        Me.FLP_TasksSettings.ResumeLayout(False)
        Me.P_Format.ResumeLayout(False)
        Me.P_Resize.ResumeLayout(False)
        Me.P_Watermark.ResumeLayout(False)
        Me.P_Watermark.PerformLayout()
        Me.ExpandCollapsePanel4.ResumeLayout(False)
        Me.ExpandCollapsePanel4.PerformLayout()
        Me.ExpandCollapsePanel5.ResumeLayout(False)
        Me.ExpandCollapsePanel5.PerformLayout()
        Me.ExpandCollapsePanel6.ResumeLayout(False)
        Me.ExpandCollapsePanel6.PerformLayout()
        Me.ExpandCollapsePanel7.ResumeLayout(False)
        Me.ExpandCollapsePanel8.ResumeLayout(False)
        Me.ExpandCollapsePanel8.PerformLayout()
        Me.ExpandCollapsePanel9.ResumeLayout(False)
        Me.ExpandCollapsePanel10.ResumeLayout(False)
        Me.ExpandCollapsePanel10.PerformLayout()
        Me.ExpandCollapsePanel11.ResumeLayout(False)
        Me.ExpandCollapsePanel11.PerformLayout()
        Me.ExpandCollapsePanel12.ResumeLayout(False)
        Me.ExpandCollapsePanel13.ResumeLayout(False)
        Me.ExpandCollapsePanel14.ResumeLayout(False)
        Me.ExpandCollapsePanel14.PerformLayout()
        Me.ExpandCollapsePanel15.ResumeLayout(False)
        Me.ExpandCollapsePanel15.PerformLayout()
        Me.ExpandCollapsePanel16.ResumeLayout(False)
        Me.ExpandCollapsePanel17.ResumeLayout(False)
        Me.ExpandCollapsePanel17.PerformLayout()
        Me.ExpandCollapsePanel18.ResumeLayout(False)
        Me.ExpandCollapsePanel18.PerformLayout()
        Me.ExpandCollapsePanel19.ResumeLayout(False)
        Me.ExpandCollapsePanel19.PerformLayout()
        Me.ExpandCollapsePanel20.ResumeLayout(False)
        Me.ExpandCollapsePanel20.PerformLayout()
        Me.ExpandCollapsePanel21.ResumeLayout(False)
        Me.ExpandCollapsePanel21.PerformLayout()
        Me.ExpandCollapsePanel22.ResumeLayout(False)
        Me.ExpandCollapsePanel1.ResumeLayout(False)
        Me.ExpandCollapsePanel2.ResumeLayout(False)
        Me.ExpandCollapsePanel2.PerformLayout()
        Me.ExpandCollapsePanel3.ResumeLayout(False)
        Me.ExpandCollapsePanel3.PerformLayout()
        Me.ExpandCollapsePanel23.ResumeLayout(False)
        Me.ExpandCollapsePanel23.PerformLayout()
        Me.ExpandCollapsePanel24.ResumeLayout(False)
        Me.ExpandCollapsePanel24.PerformLayout()
        Me.ExpandCollapsePanel25.ResumeLayout(False)
        Me.ExpandCollapsePanel25.PerformLayout()
        Me.ExpandCollapsePanel26.ResumeLayout(False)
        Me.ExpandCollapsePanel26.PerformLayout()
        Me.ExpandCollapsePanel27.ResumeLayout(False)
        Me.ExpandCollapsePanel27.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
