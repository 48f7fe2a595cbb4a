Imports System.ComponentModel
Imports ClassExtensions.ControlExtensions
Imports ExifLib
Imports RenneLin.Panel
Imports RenneLin.Button
Imports RenneLin.Checkbox
Imports RenneLin.Textbox
Imports RenneLin.ListBox
Imports RenneLin.TrackBar
Imports RenneLin.ComboBox
Imports RenneLin.DropdownColorPicker
Imports RenneLin.NumericUpDownControl
Imports RenneLin.ScrollbarsThemable
Imports RenneLin.DropdownTextbox
Imports RenneLin.TabControl
Imports RenneLin.ContextMenus
Imports FreestyleContextMenu

Partial Class _ImageManipulation
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(_ImageManipulation))
        '
        'T_GaussianSharpen_Threshold
        '
        Me.T_GaussianSharpen_Threshold.AutoCompleteCustomSource = Nothing
        Me.T_GaussianSharpen_Threshold.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_GaussianSharpen_Threshold.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_GaussianSharpen_Threshold.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_GaussianSharpen_Threshold.ButtonBorderSize = 1
        Me.T_GaussianSharpen_Threshold.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        Me.T_GaussianSharpen_Threshold.ButtonMouseOverBackColor = System.Drawing.Color.Red
        Me.T_GaussianSharpen_Threshold.ButtonVisible = False
        Me.T_GaussianSharpen_Threshold.FilledButtonImage = CType(resources.GetObject("T_GaussianSharpen_Threshold.FilledButtonImage"), System.Drawing.Image)
        Me.T_GaussianSharpen_Threshold.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_GaussianSharpen_Threshold.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_GaussianSharpen_Threshold.HoverButtonImage = CType(resources.GetObject("T_GaussianSharpen_Threshold.HoverButtonImage"), System.Drawing.Image)
        Me.T_GaussianSharpen_Threshold.Location = New System.Drawing.Point(72, 94)
        Me.T_GaussianSharpen_Threshold.MaxLength = 32767
        Me.T_GaussianSharpen_Threshold.MultiLine = False
        Me.T_GaussianSharpen_Threshold.Name = "T_GaussianSharpen_Threshold"
        Me.T_GaussianSharpen_Threshold.ReadOnly = False
        Me.T_GaussianSharpen_Threshold.Size = New System.Drawing.Size(107, 25)
        Me.T_GaussianSharpen_Threshold.TabIndex = 132
        Me.T_GaussianSharpen_Threshold.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.T_GaussianSharpen_Threshold.ToolTipButton = ""
        Me.T_GaussianSharpen_Threshold.ToolTipTextbox = ""
        Me.T_GaussianSharpen_Threshold.UnFilledButtonImage = CType(resources.GetObject("T_GaussianSharpen_Threshold.UnFilledButtonImage"), System.Drawing.Image)
        Me.T_GaussianSharpen_Threshold.UseSystemPasswordChar = False
        Me.T_GaussianSharpen_Threshold.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_GaussianSharpen_Threshold.WaterMarkText = "Threshold"
        '
        'T_GaussianSharpen_Size
        '
        Me.T_GaussianSharpen_Size.AutoCompleteCustomSource = Nothing
        Me.T_GaussianSharpen_Size.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_GaussianSharpen_Size.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_GaussianSharpen_Size.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_GaussianSharpen_Size.ButtonBorderSize = 1
        Me.T_GaussianSharpen_Size.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        Me.T_GaussianSharpen_Size.ButtonMouseOverBackColor = System.Drawing.Color.Red
        Me.T_GaussianSharpen_Size.ButtonVisible = False
        Me.T_GaussianSharpen_Size.FilledButtonImage = CType(resources.GetObject("T_GaussianSharpen_Size.FilledButtonImage"), System.Drawing.Image)
        Me.T_GaussianSharpen_Size.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_GaussianSharpen_Size.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_GaussianSharpen_Size.HoverButtonImage = CType(resources.GetObject("T_GaussianSharpen_Size.HoverButtonImage"), System.Drawing.Image)
        Me.T_GaussianSharpen_Size.Location = New System.Drawing.Point(72, 63)
        Me.T_GaussianSharpen_Size.MaxLength = 32767
        Me.T_GaussianSharpen_Size.MultiLine = False
        Me.T_GaussianSharpen_Size.Name = "T_GaussianSharpen_Size"
        Me.T_GaussianSharpen_Size.ReadOnly = False
        Me.T_GaussianSharpen_Size.Size = New System.Drawing.Size(107, 25)
        Me.T_GaussianSharpen_Size.TabIndex = 131
        Me.T_GaussianSharpen_Size.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.T_GaussianSharpen_Size.ToolTipButton = ""
        Me.T_GaussianSharpen_Size.ToolTipTextbox = ""
        Me.T_GaussianSharpen_Size.UnFilledButtonImage = CType(resources.GetObject("T_GaussianSharpen_Size.UnFilledButtonImage"), System.Drawing.Image)
        Me.T_GaussianSharpen_Size.UseSystemPasswordChar = False
        Me.T_GaussianSharpen_Size.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_GaussianSharpen_Size.WaterMarkText = "Size"
        '
        'T_GaussianSharpen_Sigma
        '
        Me.T_GaussianSharpen_Sigma.AutoCompleteCustomSource = Nothing
        Me.T_GaussianSharpen_Sigma.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_GaussianSharpen_Sigma.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_GaussianSharpen_Sigma.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_GaussianSharpen_Sigma.ButtonBorderSize = 1
        Me.T_GaussianSharpen_Sigma.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        Me.T_GaussianSharpen_Sigma.ButtonMouseOverBackColor = System.Drawing.Color.Red
        Me.T_GaussianSharpen_Sigma.ButtonVisible = False
        Me.T_GaussianSharpen_Sigma.FilledButtonImage = CType(resources.GetObject("T_GaussianSharpen_Sigma.FilledButtonImage"), System.Drawing.Image)
        Me.T_GaussianSharpen_Sigma.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_GaussianSharpen_Sigma.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_GaussianSharpen_Sigma.HoverButtonImage = CType(resources.GetObject("T_GaussianSharpen_Sigma.HoverButtonImage"), System.Drawing.Image)
        Me.T_GaussianSharpen_Sigma.Location = New System.Drawing.Point(72, 32)
        Me.T_GaussianSharpen_Sigma.MaxLength = 32767
        Me.T_GaussianSharpen_Sigma.MultiLine = False
        Me.T_GaussianSharpen_Sigma.Name = "T_GaussianSharpen_Sigma"
        Me.T_GaussianSharpen_Sigma.ReadOnly = False
        Me.T_GaussianSharpen_Sigma.Size = New System.Drawing.Size(107, 25)
        Me.T_GaussianSharpen_Sigma.TabIndex = 130
        Me.T_GaussianSharpen_Sigma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.T_GaussianSharpen_Sigma.ToolTipButton = ""
        Me.T_GaussianSharpen_Sigma.ToolTipTextbox = ""
        Me.T_GaussianSharpen_Sigma.UnFilledButtonImage = CType(resources.GetObject("T_GaussianSharpen_Sigma.UnFilledButtonImage"), System.Drawing.Image)
        Me.T_GaussianSharpen_Sigma.UseSystemPasswordChar = False
        Me.T_GaussianSharpen_Sigma.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_GaussianSharpen_Sigma.WaterMarkText = "Sigma"
        '
        'ExpandCollapsePanel16
        '
        Me.ExpandCollapsePanel16.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel16.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ExpandCollapsePanel16.Controls.Add(Me.CB_Halftone_ComicMode)
        Me.ExpandCollapsePanel16.Expanded = False
        Me.ExpandCollapsePanel16.ExpandedSize = New System.Drawing.Size(188, 60)
        Me.ExpandCollapsePanel16.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel16.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel16.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel16.HeaderHasBackColor = True
        Me.ExpandCollapsePanel16.HeaderHotIcon = Nothing
        Me.ExpandCollapsePanel16.HeaderIcon = Nothing
        Me.ExpandCollapsePanel16.HeaderText = "Halftone"
        Me.ExpandCollapsePanel16.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel16.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel16.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel16.IconExpand = CType(resources.GetObject("ExpandCollapsePanel16.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel16.Location = New System.Drawing.Point(3, 468)
        Me.ExpandCollapsePanel16.Name = "ExpandCollapsePanel16"
        Me.ExpandCollapsePanel16.RoundCornerRadius = 9
        Me.ExpandCollapsePanel16.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.TopOnly
        Me.ExpandCollapsePanel16.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ExpandCollapsePanel16.Size = New System.Drawing.Size(188, 25)
        Me.ExpandCollapsePanel16.TabIndex = 15
        Me.ExpandCollapsePanel16.Text = "ExpandCollapsePanel16"
        '
        'CB_Halftone_ComicMode
        '
        Me.CB_Halftone_ComicMode.CheckboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CB_Halftone_ComicMode.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.CB_Halftone_ComicMode.Checked = False
        Me.CB_Halftone_ComicMode.CheckImage = resources.GetString("CB_Halftone_ComicMode.CheckImage")
        Me.CB_Halftone_ComicMode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CB_Halftone_ComicMode.EnabledCalc = True
        Me.CB_Halftone_ComicMode.Location = New System.Drawing.Point(68, 33)
        Me.CB_Halftone_ComicMode.Name = "CB_Halftone_ComicMode"
        Me.CB_Halftone_ComicMode.Size = New System.Drawing.Size(109, 18)
        Me.CB_Halftone_ComicMode.TabIndex = 121
        Me.CB_Halftone_ComicMode.Text = "Comic Mode"
        Me.CB_Halftone_ComicMode.TextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.CB_Halftone_ComicMode.unEnabledCheckboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CB_Halftone_ComicMode.unEnabledCheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.CB_Halftone_ComicMode.unEnabledCheckImage = resources.GetString("CB_Halftone_ComicMode.unEnabledCheckImage")
        Me.CB_Halftone_ComicMode.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(215, Byte), Integer))
        '
        'ExpandCollapsePanel17
        '
        Me.ExpandCollapsePanel17.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel17.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel17.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ExpandCollapsePanel17.Controls.Add(Me.CB_Hue_Rotate)
        Me.ExpandCollapsePanel17.Controls.Add(Me.Label19)
        Me.ExpandCollapsePanel17.Controls.Add(Me.T_Hue_Degrees)
        Me.ExpandCollapsePanel17.Expanded = False
        Me.ExpandCollapsePanel17.ExpandedSize = New System.Drawing.Size(188, 87)
        Me.ExpandCollapsePanel17.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel17.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel17.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel17.HeaderHasBackColor = True
        Me.ExpandCollapsePanel17.HeaderHotIcon = Nothing
        Me.ExpandCollapsePanel17.HeaderIcon = Nothing
        Me.ExpandCollapsePanel17.HeaderText = "Hue"
        Me.ExpandCollapsePanel17.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel17.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel17.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel17.IconExpand = CType(resources.GetObject("ExpandCollapsePanel17.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel17.Location = New System.Drawing.Point(3, 499)
        Me.ExpandCollapsePanel17.Name = "ExpandCollapsePanel17"
        Me.ExpandCollapsePanel17.RoundCornerRadius = 9
        Me.ExpandCollapsePanel17.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.TopOnly
        Me.ExpandCollapsePanel17.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ExpandCollapsePanel17.Size = New System.Drawing.Size(188, 25)
        Me.ExpandCollapsePanel17.TabIndex = 16
        Me.ExpandCollapsePanel17.Text = "ExpandCollapsePanel17"
        '
        'CB_Hue_Rotate
        '
        Me.CB_Hue_Rotate.CheckboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CB_Hue_Rotate.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.CB_Hue_Rotate.Checked = False
        Me.CB_Hue_Rotate.CheckImage = resources.GetString("CB_Hue_Rotate.CheckImage")
        Me.CB_Hue_Rotate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CB_Hue_Rotate.EnabledCalc = True
        Me.CB_Hue_Rotate.Location = New System.Drawing.Point(70, 64)
        Me.CB_Hue_Rotate.Name = "CB_Hue_Rotate"
        Me.CB_Hue_Rotate.Size = New System.Drawing.Size(109, 18)
        Me.CB_Hue_Rotate.TabIndex = 136
        Me.CB_Hue_Rotate.Text = "Rotate"
        Me.CB_Hue_Rotate.TextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.CB_Hue_Rotate.unEnabledCheckboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CB_Hue_Rotate.unEnabledCheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.CB_Hue_Rotate.unEnabledCheckImage = resources.GetString("CB_Hue_Rotate.unEnabledCheckImage")
        Me.CB_Hue_Rotate.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(215, Byte), Integer))
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(9, 37)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(51, 13)
        Me.Label19.TabIndex = 135
        Me.Label19.Text = "Degrees:"
        '
        'T_Hue_Degrees
        '
        Me.T_Hue_Degrees.AutoCompleteCustomSource = Nothing
        Me.T_Hue_Degrees.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Hue_Degrees.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Hue_Degrees.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_Hue_Degrees.ButtonBorderSize = 1
        Me.T_Hue_Degrees.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        Me.T_Hue_Degrees.ButtonMouseOverBackColor = System.Drawing.Color.Red
        Me.T_Hue_Degrees.ButtonVisible = False
        Me.T_Hue_Degrees.FilledButtonImage = CType(resources.GetObject("T_Hue_Degrees.FilledButtonImage"), System.Drawing.Image)
        Me.T_Hue_Degrees.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Hue_Degrees.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Hue_Degrees.HoverButtonImage = CType(resources.GetObject("T_Hue_Degrees.HoverButtonImage"), System.Drawing.Image)
        Me.T_Hue_Degrees.Location = New System.Drawing.Point(72, 31)
        Me.T_Hue_Degrees.MaxLength = 32767
        Me.T_Hue_Degrees.MultiLine = False
        Me.T_Hue_Degrees.Name = "T_Hue_Degrees"
        Me.T_Hue_Degrees.ReadOnly = False
        Me.T_Hue_Degrees.Size = New System.Drawing.Size(107, 25)
        Me.T_Hue_Degrees.TabIndex = 134
        Me.T_Hue_Degrees.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.T_Hue_Degrees.ToolTipButton = ""
        Me.T_Hue_Degrees.ToolTipTextbox = ""
        Me.T_Hue_Degrees.UnFilledButtonImage = CType(resources.GetObject("T_Hue_Degrees.UnFilledButtonImage"), System.Drawing.Image)
        Me.T_Hue_Degrees.UseSystemPasswordChar = False
        Me.T_Hue_Degrees.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Hue_Degrees.WaterMarkText = "Degrees"
        '
        'ExpandCollapsePanel18
        '
        Me.ExpandCollapsePanel18.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel18.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel18.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ExpandCollapsePanel18.Controls.Add(Me.Label20)
        Me.ExpandCollapsePanel18.Controls.Add(Me.T_Rotate_Degrees)
        Me.ExpandCollapsePanel18.Expanded = False
        Me.ExpandCollapsePanel18.ExpandedSize = New System.Drawing.Size(188, 65)
        Me.ExpandCollapsePanel18.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel18.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel18.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel18.HeaderHasBackColor = True
        Me.ExpandCollapsePanel18.HeaderHotIcon = Nothing
        Me.ExpandCollapsePanel18.HeaderIcon = Nothing
        Me.ExpandCollapsePanel18.HeaderText = "Rotate"
        Me.ExpandCollapsePanel18.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel18.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel18.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel18.IconExpand = CType(resources.GetObject("ExpandCollapsePanel18.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel18.Location = New System.Drawing.Point(197, 3)
        Me.ExpandCollapsePanel18.Name = "ExpandCollapsePanel18"
        Me.ExpandCollapsePanel18.RoundCornerRadius = 9
        Me.ExpandCollapsePanel18.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.TopOnly
        Me.ExpandCollapsePanel18.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ExpandCollapsePanel18.Size = New System.Drawing.Size(188, 25)
        Me.ExpandCollapsePanel18.TabIndex = 17
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(9, 38)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(51, 13)
        Me.Label20.TabIndex = 137
        Me.Label20.Text = "Degrees:"
        '
        'T_Rotate_Degrees
        '
        Me.T_Rotate_Degrees.AutoCompleteCustomSource = Nothing
        Me.T_Rotate_Degrees.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Rotate_Degrees.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Rotate_Degrees.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_Rotate_Degrees.ButtonBorderSize = 1
        Me.T_Rotate_Degrees.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        Me.T_Rotate_Degrees.ButtonMouseOverBackColor = System.Drawing.Color.Red
        Me.T_Rotate_Degrees.ButtonVisible = False
        Me.T_Rotate_Degrees.FilledButtonImage = CType(resources.GetObject("T_Rotate_Degrees.FilledButtonImage"), System.Drawing.Image)
        Me.T_Rotate_Degrees.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Rotate_Degrees.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Rotate_Degrees.HoverButtonImage = CType(resources.GetObject("T_Rotate_Degrees.HoverButtonImage"), System.Drawing.Image)
        Me.T_Rotate_Degrees.Location = New System.Drawing.Point(72, 32)
        Me.T_Rotate_Degrees.MaxLength = 32767
        Me.T_Rotate_Degrees.MultiLine = False
        Me.T_Rotate_Degrees.Name = "T_Rotate_Degrees"
        Me.T_Rotate_Degrees.ReadOnly = False
        Me.T_Rotate_Degrees.Size = New System.Drawing.Size(107, 25)
        Me.T_Rotate_Degrees.TabIndex = 136
        Me.T_Rotate_Degrees.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.T_Rotate_Degrees.ToolTipButton = ""
        Me.T_Rotate_Degrees.ToolTipTextbox = ""
        Me.T_Rotate_Degrees.UnFilledButtonImage = CType(resources.GetObject("T_Rotate_Degrees.UnFilledButtonImage"), System.Drawing.Image)
        Me.T_Rotate_Degrees.UseSystemPasswordChar = False
        Me.T_Rotate_Degrees.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Rotate_Degrees.WaterMarkText = "Degrees"
        '
        'ExpandCollapsePanel19
        '
        Me.ExpandCollapsePanel19.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel19.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel19.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ExpandCollapsePanel19.Controls.Add(Me.Label21)
        Me.ExpandCollapsePanel19.Controls.Add(Me.T_RotateBounded_Degrees)
        Me.ExpandCollapsePanel19.Expanded = False
        Me.ExpandCollapsePanel19.ExpandedSize = New System.Drawing.Size(188, 65)
        Me.ExpandCollapsePanel19.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel19.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel19.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel19.HeaderHasBackColor = True
        Me.ExpandCollapsePanel19.HeaderHotIcon = Nothing
        Me.ExpandCollapsePanel19.HeaderIcon = Nothing
        Me.ExpandCollapsePanel19.HeaderText = "RotateBounded"
        Me.ExpandCollapsePanel19.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel19.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel19.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel19.IconExpand = CType(resources.GetObject("ExpandCollapsePanel19.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel19.Location = New System.Drawing.Point(197, 34)
        Me.ExpandCollapsePanel19.Name = "ExpandCollapsePanel19"
        Me.ExpandCollapsePanel19.RoundCornerRadius = 9
        Me.ExpandCollapsePanel19.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.TopOnly
        Me.ExpandCollapsePanel19.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ExpandCollapsePanel19.Size = New System.Drawing.Size(188, 25)
        Me.ExpandCollapsePanel19.TabIndex = 18
        Me.ExpandCollapsePanel19.Text = "ExpandCollapsePanel19"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(9, 38)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(51, 13)
        Me.Label21.TabIndex = 139
        Me.Label21.Text = "Degrees:"
        '
        'T_RotateBounded_Degrees
        '
        Me.T_RotateBounded_Degrees.AutoCompleteCustomSource = Nothing
        Me.T_RotateBounded_Degrees.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_RotateBounded_Degrees.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_RotateBounded_Degrees.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_RotateBounded_Degrees.ButtonBorderSize = 1
        Me.T_RotateBounded_Degrees.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        Me.T_RotateBounded_Degrees.ButtonMouseOverBackColor = System.Drawing.Color.Red
        Me.T_RotateBounded_Degrees.ButtonVisible = False
        Me.T_RotateBounded_Degrees.FilledButtonImage = CType(resources.GetObject("T_RotateBounded_Degrees.FilledButtonImage"), System.Drawing.Image)
        Me.T_RotateBounded_Degrees.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_RotateBounded_Degrees.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_RotateBounded_Degrees.HoverButtonImage = CType(resources.GetObject("T_RotateBounded_Degrees.HoverButtonImage"), System.Drawing.Image)
        Me.T_RotateBounded_Degrees.Location = New System.Drawing.Point(72, 32)
        Me.T_RotateBounded_Degrees.MaxLength = 32767
        Me.T_RotateBounded_Degrees.MultiLine = False
        Me.T_RotateBounded_Degrees.Name = "T_RotateBounded_Degrees"
        Me.T_RotateBounded_Degrees.ReadOnly = False
        Me.T_RotateBounded_Degrees.Size = New System.Drawing.Size(107, 25)
        Me.T_RotateBounded_Degrees.TabIndex = 138
        Me.T_RotateBounded_Degrees.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.T_RotateBounded_Degrees.ToolTipButton = ""
        Me.T_RotateBounded_Degrees.ToolTipTextbox = ""
        Me.T_RotateBounded_Degrees.UnFilledButtonImage = CType(resources.GetObject("T_RotateBounded_Degrees.UnFilledButtonImage"), System.Drawing.Image)
        Me.T_RotateBounded_Degrees.UseSystemPasswordChar = False
        Me.T_RotateBounded_Degrees.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_RotateBounded_Degrees.WaterMarkText = "Degrees"
        '
        'ExpandCollapsePanel20
        '
        Me.ExpandCollapsePanel20.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel20.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel20.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ExpandCollapsePanel20.Controls.Add(Me.Label34)
        Me.ExpandCollapsePanel20.Controls.Add(Me.T_RoundedCorners_Radius)
        Me.ExpandCollapsePanel20.Controls.Add(Me.CB_RoundedCorners_BottomLeft)
        Me.ExpandCollapsePanel20.Controls.Add(Me.CB_RoundedCorners_BottomRight)
        Me.ExpandCollapsePanel20.Controls.Add(Me.CB_RoundedCorners_TopRight)
        Me.ExpandCollapsePanel20.Controls.Add(Me.CB_RoundedCorners_TopLeft)
        Me.ExpandCollapsePanel20.Expanded = False
        Me.ExpandCollapsePanel20.ExpandedSize = New System.Drawing.Size(188, 163)
        Me.ExpandCollapsePanel20.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel20.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel20.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel20.HeaderHasBackColor = True
        Me.ExpandCollapsePanel20.HeaderHotIcon = Nothing
        Me.ExpandCollapsePanel20.HeaderIcon = Nothing
        Me.ExpandCollapsePanel20.HeaderText = "RoundedCorners"
        Me.ExpandCollapsePanel20.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel20.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel20.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel20.IconExpand = CType(resources.GetObject("ExpandCollapsePanel20.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel20.Location = New System.Drawing.Point(197, 65)
        Me.ExpandCollapsePanel20.Name = "ExpandCollapsePanel20"
        Me.ExpandCollapsePanel20.RoundCornerRadius = 9
        Me.ExpandCollapsePanel20.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.TopOnly
        Me.ExpandCollapsePanel20.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ExpandCollapsePanel20.Size = New System.Drawing.Size(188, 25)
        Me.ExpandCollapsePanel20.TabIndex = 19
        Me.ExpandCollapsePanel20.Text = "ExpandCollapsePanel20"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(9, 135)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(43, 13)
        Me.Label34.TabIndex = 139
        Me.Label34.Text = "Radius:"
        '
        'T_RoundedCorners_Radius
        '
        Me.T_RoundedCorners_Radius.AutoCompleteCustomSource = Nothing
        Me.T_RoundedCorners_Radius.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_RoundedCorners_Radius.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_RoundedCorners_Radius.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_RoundedCorners_Radius.ButtonBorderSize = 1
        Me.T_RoundedCorners_Radius.ButtonMouseDownBackColor = System.Drawing.Color.MistyRose
        Me.T_RoundedCorners_Radius.ButtonMouseOverBackColor = System.Drawing.Color.Red
        Me.T_RoundedCorners_Radius.ButtonVisible = False
        Me.T_RoundedCorners_Radius.FilledButtonImage = CType(resources.GetObject("T_RoundedCorners_Radius.FilledButtonImage"), System.Drawing.Image)
        Me.T_RoundedCorners_Radius.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_RoundedCorners_Radius.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_RoundedCorners_Radius.HoverButtonImage = CType(resources.GetObject("T_RoundedCorners_Radius.HoverButtonImage"), System.Drawing.Image)
        Me.T_RoundedCorners_Radius.Location = New System.Drawing.Point(72, 129)
        Me.T_RoundedCorners_Radius.MaxLength = 32767
        Me.T_RoundedCorners_Radius.MultiLine = False
        Me.T_RoundedCorners_Radius.Name = "T_RoundedCorners_Radius"
        Me.T_RoundedCorners_Radius.ReadOnly = False
        Me.T_RoundedCorners_Radius.Size = New System.Drawing.Size(107, 25)
        Me.T_RoundedCorners_Radius.TabIndex = 138
        Me.T_RoundedCorners_Radius.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.T_RoundedCorners_Radius.ToolTipButton = ""
        Me.T_RoundedCorners_Radius.ToolTipTextbox = ""
        Me.T_RoundedCorners_Radius.UnFilledButtonImage = CType(resources.GetObject("T_RoundedCorners_Radius.UnFilledButtonImage"), System.Drawing.Image)
        Me.T_RoundedCorners_Radius.UseSystemPasswordChar = False
        Me.T_RoundedCorners_Radius.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_RoundedCorners_Radius.WaterMarkText = "Radius"
        '
        'CB_RoundedCorners_BottomLeft
        '
        Me.CB_RoundedCorners_BottomLeft.CheckboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CB_RoundedCorners_BottomLeft.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.CB_RoundedCorners_BottomLeft.Checked = False
        Me.CB_RoundedCorners_BottomLeft.CheckImage = resources.GetString("CB_RoundedCorners_BottomLeft.CheckImage")
        Me.CB_RoundedCorners_BottomLeft.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CB_RoundedCorners_BottomLeft.EnabledCalc = True
        Me.CB_RoundedCorners_BottomLeft.Location = New System.Drawing.Point(68, 105)
        Me.CB_RoundedCorners_BottomLeft.Name = "CB_RoundedCorners_BottomLeft"
        Me.CB_RoundedCorners_BottomLeft.Size = New System.Drawing.Size(109, 18)
        Me.CB_RoundedCorners_BottomLeft.TabIndex = 123
        Me.CB_RoundedCorners_BottomLeft.Text = "BottomLeft"
        Me.CB_RoundedCorners_BottomLeft.TextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.CB_RoundedCorners_BottomLeft.unEnabledCheckboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CB_RoundedCorners_BottomLeft.unEnabledCheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.CB_RoundedCorners_BottomLeft.unEnabledCheckImage = resources.GetString("CB_RoundedCorners_BottomLeft.unEnabledCheckImage")
        Me.CB_RoundedCorners_BottomLeft.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(215, Byte), Integer))
        '
        'CB_RoundedCorners_BottomRight
        '
        Me.CB_RoundedCorners_BottomRight.CheckboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CB_RoundedCorners_BottomRight.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.CB_RoundedCorners_BottomRight.Checked = False
        Me.CB_RoundedCorners_BottomRight.CheckImage = resources.GetString("CB_RoundedCorners_BottomRight.CheckImage")
        Me.CB_RoundedCorners_BottomRight.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CB_RoundedCorners_BottomRight.EnabledCalc = True
        Me.CB_RoundedCorners_BottomRight.Location = New System.Drawing.Point(68, 81)
        Me.CB_RoundedCorners_BottomRight.Name = "CB_RoundedCorners_BottomRight"
        Me.CB_RoundedCorners_BottomRight.Size = New System.Drawing.Size(109, 18)
        Me.CB_RoundedCorners_BottomRight.TabIndex = 122
        Me.CB_RoundedCorners_BottomRight.Text = "BottomRight"
        Me.CB_RoundedCorners_BottomRight.TextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.CB_RoundedCorners_BottomRight.unEnabledCheckboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CB_RoundedCorners_BottomRight.unEnabledCheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.CB_RoundedCorners_BottomRight.unEnabledCheckImage = resources.GetString("CB_RoundedCorners_BottomRight.unEnabledCheckImage")
        Me.CB_RoundedCorners_BottomRight.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(215, Byte), Integer))
        '
        'CB_RoundedCorners_TopRight
        '
        Me.CB_RoundedCorners_TopRight.CheckboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CB_RoundedCorners_TopRight.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.CB_RoundedCorners_TopRight.Checked = False
        Me.CB_RoundedCorners_TopRight.CheckImage = resources.GetString("CB_RoundedCorners_TopRight.CheckImage")
        Me.CB_RoundedCorners_TopRight.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CB_RoundedCorners_TopRight.EnabledCalc = True
        Me.CB_RoundedCorners_TopRight.Location = New System.Drawing.Point(68, 57)
        Me.CB_RoundedCorners_TopRight.Name = "CB_RoundedCorners_TopRight"
        Me.CB_RoundedCorners_TopRight.Size = New System.Drawing.Size(109, 18)
        Me.CB_RoundedCorners_TopRight.TabIndex = 121
        Me.CB_RoundedCorners_TopRight.Text = "TopRight"
        Me.CB_RoundedCorners_TopRight.TextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.CB_RoundedCorners_TopRight.unEnabledCheckboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CB_RoundedCorners_TopRight.unEnabledCheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.CB_RoundedCorners_TopRight.unEnabledCheckImage = resources.GetString("CB_RoundedCorners_TopRight.unEnabledCheckImage")
        Me.CB_RoundedCorners_TopRight.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(215, Byte), Integer))
        '
        'CB_RoundedCorners_TopLeft
        '
        Me.CB_RoundedCorners_TopLeft.CheckboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.CB_RoundedCorners_TopLeft.CheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.CB_RoundedCorners_TopLeft.Checked = False
        Me.CB_RoundedCorners_TopLeft.CheckImage = resources.GetString("CB_RoundedCorners_TopLeft.CheckImage")
        Me.CB_RoundedCorners_TopLeft.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CB_RoundedCorners_TopLeft.EnabledCalc = True
        Me.CB_RoundedCorners_TopLeft.Location = New System.Drawing.Point(68, 33)
        Me.CB_RoundedCorners_TopLeft.Name = "CB_RoundedCorners_TopLeft"
        Me.CB_RoundedCorners_TopLeft.Size = New System.Drawing.Size(109, 18)
        Me.CB_RoundedCorners_TopLeft.TabIndex = 120
        Me.CB_RoundedCorners_TopLeft.Text = "TopLeft"
        Me.CB_RoundedCorners_TopLeft.TextForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.CB_RoundedCorners_TopLeft.unEnabledCheckboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CB_RoundedCorners_TopLeft.unEnabledCheckboxBoardColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.CB_RoundedCorners_TopLeft.unEnabledCheckImage = resources.GetString("CB_RoundedCorners_TopLeft.unEnabledCheckImage")
        Me.CB_RoundedCorners_TopLeft.unEnabledTextForeColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(215, Byte), Integer))
        '
        'ExpandCollapsePanel21
        '
        Me.ExpandCollapsePanel21.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel21.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ExpandCollapsePanel21.Controls.Add(Me.Label22)
        Me.ExpandCollapsePanel21.Controls.Add(Me.T_Saturation_Percentage)
        Me.ExpandCollapsePanel21.Expanded = False
        Me.ExpandCollapsePanel21.ExpandedSize = New System.Drawing.Size(188, 76)
        Me.ExpandCollapsePanel21.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel21.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel21.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel21.HeaderHasBackColor = True
        Me.ExpandCollapsePanel21.HeaderHotIcon = Nothing
        Me.ExpandCollapsePanel21.HeaderIcon = Nothing
        Me.ExpandCollapsePanel21.HeaderText = "Saturation"
        Me.ExpandCollapsePanel21.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel21.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel21.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel21.IconExpand = CType(resources.GetObject("ExpandCollapsePanel21.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel21.Location = New System.Drawing.Point(197, 96)
        Me.ExpandCollapsePanel21.Name = "ExpandCollapsePanel21"
        Me.ExpandCollapsePanel21.RoundCornerRadius = 9
        Me.ExpandCollapsePanel21.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.TopOnly
        Me.ExpandCollapsePanel21.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ExpandCollapsePanel21.Size = New System.Drawing.Size(188, 25)
        Me.ExpandCollapsePanel21.TabIndex = 20
        Me.ExpandCollapsePanel21.Text = "ExpandCollapsePanel21"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(8, 55)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(66, 13)
        Me.Label22.TabIndex = 130
        Me.Label22.Text = "Percentage:"
        '
        'T_Saturation_Percentage
        '
        Me.T_Saturation_Percentage.BallBorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.T_Saturation_Percentage.BallDownColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Saturation_Percentage.BallUpColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Saturation_Percentage.BarColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.T_Saturation_Percentage.FilledTrackColour = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Saturation_Percentage.FilledTrackLineColor = System.Drawing.Color.Black
        Me.T_Saturation_Percentage.JumpToMouse = True
        Me.T_Saturation_Percentage.Location = New System.Drawing.Point(72, 31)
        Me.T_Saturation_Percentage.Maximum = 10
        Me.T_Saturation_Percentage.Minimum = 0
        Me.T_Saturation_Percentage.MinimumSize = New System.Drawing.Size(37, 22)
        Me.T_Saturation_Percentage.Name = "T_Saturation_Percentage"
        Me.T_Saturation_Percentage.ShowFilledTrackLine = False
        Me.T_Saturation_Percentage.Size = New System.Drawing.Size(109, 40)
        Me.T_Saturation_Percentage.TabIndex = 129
        Me.T_Saturation_Percentage.Value = 0
        Me.T_Saturation_Percentage.ValueColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.T_Saturation_Percentage.ValueDivison = RenneLin.TrackBar.FlatTrackBar.ValueDivisor.Divided
        Me.T_Saturation_Percentage.ValueShowString = True
        Me.T_Saturation_Percentage.ValueToSet = 0.0!
        '
        'ExpandCollapsePanel22
        '
        Me.ExpandCollapsePanel22.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel22.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel22.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ExpandCollapsePanel22.Controls.Add(Me.T_Tint_ColorRGB)
        Me.ExpandCollapsePanel22.Expanded = False
        Me.ExpandCollapsePanel22.ExpandedSize = New System.Drawing.Size(188, 65)
        Me.ExpandCollapsePanel22.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel22.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel22.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel22.HeaderHasBackColor = True
        Me.ExpandCollapsePanel22.HeaderHotIcon = Nothing
        Me.ExpandCollapsePanel22.HeaderIcon = Nothing
        Me.ExpandCollapsePanel22.HeaderText = "Tint"
        Me.ExpandCollapsePanel22.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel22.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel22.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel22.IconExpand = CType(resources.GetObject("ExpandCollapsePanel22.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel22.Location = New System.Drawing.Point(197, 127)
        Me.ExpandCollapsePanel22.Name = "ExpandCollapsePanel22"
        Me.ExpandCollapsePanel22.RoundCornerRadius = 9
        Me.ExpandCollapsePanel22.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.TopOnly
        Me.ExpandCollapsePanel22.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ExpandCollapsePanel22.Size = New System.Drawing.Size(188, 25)
        Me.ExpandCollapsePanel22.TabIndex = 21
        Me.ExpandCollapsePanel22.Text = "ExpandCollapsePanel22"
        '
        'T_Tint_ColorRGB
        '
        Me.T_Tint_ColorRGB.AutoCompleteCustomSource = Nothing
        Me.T_Tint_ColorRGB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Tint_ColorRGB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Tint_ColorRGB.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_Tint_ColorRGB.ButtonBorderSize = 0
        Me.T_Tint_ColorRGB.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.T_Tint_ColorRGB.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Tint_ColorRGB.ButtonVisible = True
        Me.T_Tint_ColorRGB.FilledButtonImage = My.Resources.Resources.paintpalette_16
        Me.T_Tint_ColorRGB.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Tint_ColorRGB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Tint_ColorRGB.HoverButtonImage = My.Resources.Resources.paintpalette_16
        Me.T_Tint_ColorRGB.Location = New System.Drawing.Point(10, 32)
        Me.T_Tint_ColorRGB.MaxLength = 32767
        Me.T_Tint_ColorRGB.MultiLine = False
        Me.T_Tint_ColorRGB.Name = "T_Tint_ColorRGB"
        Me.T_Tint_ColorRGB.ReadOnly = False
        Me.T_Tint_ColorRGB.Size = New System.Drawing.Size(168, 25)
        Me.T_Tint_ColorRGB.TabIndex = 117
        Me.T_Tint_ColorRGB.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Tint_ColorRGB.ToolTipButton = "Set Color"
        Me.T_Tint_ColorRGB.ToolTipTextbox = ""
        Me.T_Tint_ColorRGB.UnFilledButtonImage = My.Resources.Resources.paintpalette_16
        Me.T_Tint_ColorRGB.UseSystemPasswordChar = False
        Me.T_Tint_ColorRGB.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Tint_ColorRGB.WaterMarkText = "ColorRGB"
        '
        'ExpandCollapsePanel1
        '
        Me.ExpandCollapsePanel1.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel1.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ExpandCollapsePanel1.Controls.Add(Me.T_Vignette_ColorRGB)
        Me.ExpandCollapsePanel1.Expanded = False
        Me.ExpandCollapsePanel1.ExpandedSize = New System.Drawing.Size(188, 65)
        Me.ExpandCollapsePanel1.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel1.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel1.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel1.HeaderHasBackColor = True
        Me.ExpandCollapsePanel1.HeaderHotIcon = Nothing
        Me.ExpandCollapsePanel1.HeaderIcon = Nothing
        Me.ExpandCollapsePanel1.HeaderText = "Vignette"
        Me.ExpandCollapsePanel1.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel1.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel1.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel1.IconExpand = CType(resources.GetObject("ExpandCollapsePanel1.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel1.Location = New System.Drawing.Point(197, 158)
        Me.ExpandCollapsePanel1.Name = "ExpandCollapsePanel1"
        Me.ExpandCollapsePanel1.RoundCornerRadius = 9
        Me.ExpandCollapsePanel1.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.TopOnly
        Me.ExpandCollapsePanel1.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ExpandCollapsePanel1.Size = New System.Drawing.Size(188, 25)
        Me.ExpandCollapsePanel1.TabIndex = 22
        Me.ExpandCollapsePanel1.Text = "ExpandCollapsePanel1"
        '
        'T_Vignette_ColorRGB
        '
        Me.T_Vignette_ColorRGB.AutoCompleteCustomSource = Nothing
        Me.T_Vignette_ColorRGB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.T_Vignette_ColorRGB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.T_Vignette_ColorRGB.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_Vignette_ColorRGB.ButtonBorderSize = 0
        Me.T_Vignette_ColorRGB.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.T_Vignette_ColorRGB.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.T_Vignette_ColorRGB.ButtonVisible = True
        Me.T_Vignette_ColorRGB.FilledButtonImage = My.Resources.Resources.paintpalette_16
        Me.T_Vignette_ColorRGB.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T_Vignette_ColorRGB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_Vignette_ColorRGB.HoverButtonImage = My.Resources.Resources.paintpalette_16
        Me.T_Vignette_ColorRGB.Location = New System.Drawing.Point(10, 32)
        Me.T_Vignette_ColorRGB.MaxLength = 32767
        Me.T_Vignette_ColorRGB.MultiLine = False
        Me.T_Vignette_ColorRGB.Name = "T_Vignette_ColorRGB"
        Me.T_Vignette_ColorRGB.ReadOnly = False
        Me.T_Vignette_ColorRGB.Size = New System.Drawing.Size(168, 25)
        Me.T_Vignette_ColorRGB.TabIndex = 118
        Me.T_Vignette_ColorRGB.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Vignette_ColorRGB.ToolTipButton = "Set Color"
        Me.T_Vignette_ColorRGB.ToolTipTextbox = ""
        Me.T_Vignette_ColorRGB.UnFilledButtonImage = My.Resources.Resources.paintpalette_16
        Me.T_Vignette_ColorRGB.UseSystemPasswordChar = False
        Me.T_Vignette_ColorRGB.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_Vignette_ColorRGB.WaterMarkText = "ColorRGB"
        '
        'ExpandCollapsePanel2
        '
        Me.ExpandCollapsePanel2.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel2.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ExpandCollapsePanel2.Controls.Add(Me.Label23)
        Me.ExpandCollapsePanel2.Controls.Add(Me.T_Quality_Percentage)
        Me.ExpandCollapsePanel2.Expanded = False
        Me.ExpandCollapsePanel2.ExpandedSize = New System.Drawing.Size(188, 76)
        Me.ExpandCollapsePanel2.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel2.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel2.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel2.HeaderHasBackColor = True
        Me.ExpandCollapsePanel2.HeaderHotIcon = Nothing
        Me.ExpandCollapsePanel2.HeaderIcon = Nothing
        Me.ExpandCollapsePanel2.HeaderText = "Quality"
        Me.ExpandCollapsePanel2.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel2.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel2.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel2.IconExpand = CType(resources.GetObject("ExpandCollapsePanel2.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel2.Location = New System.Drawing.Point(197, 189)
        Me.ExpandCollapsePanel2.Name = "ExpandCollapsePanel2"
        Me.ExpandCollapsePanel2.RoundCornerRadius = 9
        Me.ExpandCollapsePanel2.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.TopOnly
        Me.ExpandCollapsePanel2.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ExpandCollapsePanel2.Size = New System.Drawing.Size(188, 25)
        Me.ExpandCollapsePanel2.TabIndex = 23
        Me.ExpandCollapsePanel2.Text = "ExpandCollapsePanel2"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(8, 56)
        Me.Label23.Name = "Label23"
    End Sub

End Class
