Imports RenneLin
Imports RenneLin.Classes
Imports RenneLin.FB
Imports RenneLin.TW
Imports RenneLin.Progress
Imports RenneLin.TextBox
Imports RenneLin.RichTextBox
Imports RenneLin.Pictures
Imports RenneLin.Panel
Imports RenneLin.Paths
Imports RenneLin.Shapes
Imports RenneLin.Shapes.Ellipse
Imports RenneLin.Shapes.Path
Imports RenneLin.Calendar
Imports RenneLin.Extensions

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class _EditBritetro
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(_EditBritetro))
        Me.B_filter = New System.Windows.Forms.Button()
        Me.L_apptitle = New System.Windows.Forms.Label()
        Me.P_t = New System.Windows.Forms.Panel()
        Me.P_TITLE = New System.Windows.Forms.Panel()
        Me.Button_close = New System.Windows.Forms.Button()
        Me.P_d = New System.Windows.Forms.Panel()
        Me.P_u = New System.Windows.Forms.Panel()
        Me.P_r = New System.Windows.Forms.Panel()
        Me.P_l = New System.Windows.Forms.Panel()
        Me.ExpandCollapsePanel1 = New RenneLin.Panel.ExpandCollapsePanel()
        Me.T_New = New System.Windows.Forms.DateTimePicker()
        Me.T_Old = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RB_Specified = New RoundFlatRadiobox()
        Me.RB_LastSixMonths = New RoundFlatRadiobox()
        Me.RB_LastMonth = New RoundFlatRadiobox()
        Me.RB_LastWeek = New RoundFlatRadiobox()
        Me.RB_Yesterday = New RoundFlatRadiobox()
        Me.RB_all = New RoundFlatRadiobox()
        Me.LB_BritetroPages = New ColoredListBox()
        Me.ColoredContextMenuStrip1 = New ColoredContextMenuStrip()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.P_TITLE.SuspendLayout()
        Me.ExpandCollapsePanel1.SuspendLayout()
        Me.ColoredContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'B_filter
        '
        Me.B_filter.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_filter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_filter.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_filter.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_filter.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_filter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_filter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.B_filter.Location = New System.Drawing.Point(223, 36)
        Me.B_filter.Name = "B_filter"
        Me.B_filter.Size = New System.Drawing.Size(54, 24)
        Me.B_filter.TabIndex = 97
        Me.B_filter.Text = "Filter"
        Me.B_filter.UseVisualStyleBackColor = False
        '
        'L_apptitle
        '
        Me.L_apptitle.AutoSize = True
        Me.L_apptitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_apptitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.L_apptitle.Location = New System.Drawing.Point(10, 4)
        Me.L_apptitle.Name = "L_apptitle"
        Me.L_apptitle.Size = New System.Drawing.Size(119, 19)
        Me.L_apptitle.TabIndex = 2
        Me.L_apptitle.Text = "Edit Britetro Page"
        '
        'P_t
        '
        Me.P_t.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_t.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_t.Location = New System.Drawing.Point(0, 26)
        Me.P_t.Name = "P_t"
        Me.P_t.Size = New System.Drawing.Size(279, 1)
        Me.P_t.TabIndex = 12
        '
        'P_TITLE
        '
        Me.P_TITLE.BackColor = System.Drawing.Color.White
        Me.P_TITLE.Controls.Add(Me.L_apptitle)
        Me.P_TITLE.Controls.Add(Me.P_t)
        Me.P_TITLE.Controls.Add(Me.Button_close)
        Me.P_TITLE.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_TITLE.Location = New System.Drawing.Point(2, 2)
        Me.P_TITLE.Name = "P_TITLE"
        Me.P_TITLE.Size = New System.Drawing.Size(279, 27)
        Me.P_TITLE.TabIndex = 102
        '
        'Button_close
        '
        Me.Button_close.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_close.BackColor = System.Drawing.Color.White
        Me.Button_close.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_close.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_close.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.Button_close.FlatAppearance.BorderSize = 0
        Me.Button_close.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Button_close.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Button_close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_close.Image = My.Resources.Resources.close20
        Me.Button_close.Location = New System.Drawing.Point(230, 0)
        Me.Button_close.Name = "Button_close"
        Me.Button_close.Size = New System.Drawing.Size(49, 26)
        Me.Button_close.TabIndex = 10
        Me.Button_close.UseVisualStyleBackColor = False
        '
        'P_d
        '
        Me.P_d.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_d.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_d.Location = New System.Drawing.Point(2, 360)
        Me.P_d.Name = "P_d"
        Me.P_d.Size = New System.Drawing.Size(279, 2)
        Me.P_d.TabIndex = 101
        '
        'P_u
        '
        Me.P_u.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_u.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_u.Location = New System.Drawing.Point(2, 0)
        Me.P_u.Name = "P_u"
        Me.P_u.Size = New System.Drawing.Size(279, 2)
        Me.P_u.TabIndex = 100
        '
        'P_r
        '
        Me.P_r.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.P_r.Location = New System.Drawing.Point(281, 0)
        Me.P_r.Name = "P_r"
        Me.P_r.Size = New System.Drawing.Size(2, 362)
        Me.P_r.TabIndex = 99
        '
        'P_l
        '
        Me.P_l.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_l.Dock = System.Windows.Forms.DockStyle.Left
        Me.P_l.Location = New System.Drawing.Point(0, 0)
        Me.P_l.Name = "P_l"
        Me.P_l.Size = New System.Drawing.Size(2, 362)
        Me.P_l.TabIndex = 98
        '
        'ExpandCollapsePanel1
        '
        Me.ExpandCollapsePanel1.BackColor = System.Drawing.Color.White
        Me.ExpandCollapsePanel1.BackgroundGradientColor1 = System.Drawing.Color.Gray
        Me.ExpandCollapsePanel1.BackgroundGradientColor2 = System.Drawing.Color.White
        Me.ExpandCollapsePanel1.BorderColor = System.Drawing.Color.LightGray
        Me.ExpandCollapsePanel1.Controls.Add(Me.T_New)
        Me.ExpandCollapsePanel1.Controls.Add(Me.T_Old)
        Me.ExpandCollapsePanel1.Controls.Add(Me.Label2)
        Me.ExpandCollapsePanel1.Controls.Add(Me.Label1)
        Me.ExpandCollapsePanel1.Controls.Add(Me.RB_Specified)
        Me.ExpandCollapsePanel1.Controls.Add(Me.RB_LastSixMonths)
        Me.ExpandCollapsePanel1.Controls.Add(Me.RB_LastMonth)
        Me.ExpandCollapsePanel1.Controls.Add(Me.RB_LastWeek)
        Me.ExpandCollapsePanel1.Controls.Add(Me.RB_Yesterday)
        Me.ExpandCollapsePanel1.Controls.Add(Me.RB_all)
        Me.ExpandCollapsePanel1.Expanded = False
        Me.ExpandCollapsePanel1.ExpandedSize = New System.Drawing.Size(207, 249)
        Me.ExpandCollapsePanel1.ExpanderCursor = System.Windows.Forms.Cursors.Hand
        Me.ExpandCollapsePanel1.ExpanderSide = RenneLin.Panel.ExpandCollapsePanel.Sides.Right
        Me.ExpandCollapsePanel1.HeaderBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel1.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ExpandCollapsePanel1.HeaderHasBackColor = True
        Me.ExpandCollapsePanel1.HeaderHotIcon = Nothing
        Me.ExpandCollapsePanel1.HeaderIcon = Nothing
        Me.ExpandCollapsePanel1.HeaderIconSide = RenneLin.Panel.ExpandCollapsePanel.Sides.Left
        Me.ExpandCollapsePanel1.HeaderText = "Parse Date"
        Me.ExpandCollapsePanel1.HeaderTextColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ExpandCollapsePanel1.IconCollapse = CType(resources.GetObject("ExpandCollapsePanel1.IconCollapse"), System.Drawing.Image)
        Me.ExpandCollapsePanel1.IconExpand = CType(resources.GetObject("ExpandCollapsePanel1.IconExpand"), System.Drawing.Image)
        Me.ExpandCollapsePanel1.Location = New System.Drawing.Point(8, 35)
        Me.ExpandCollapsePanel1.Name = "ExpandCollapsePanel1"
        Me.ExpandCollapsePanel1.RoundCornerType = RenneLin.Panel.ExpandCollapsePanel.RoundRectTypes.Middle
        Me.ExpandCollapsePanel1.SeparatorColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ExpandCollapsePanel1.Size = New System.Drawing.Size(207, 25)
        Me.ExpandCollapsePanel1.TabIndex = 103
        Me.ExpandCollapsePanel1.Text = "ExpandCollapsePanel1"
        '
        'T_New
        '
        Me.T_New.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.T_New.Location = New System.Drawing.Point(97, 216)
        Me.T_New.Name = "T_New"
        Me.T_New.Size = New System.Drawing.Size(101, 20)
        Me.T_New.TabIndex = 108
        '
        'T_Old
        '
        Me.T_Old.CalendarForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.T_Old.CalendarTitleForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.T_Old.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.T_Old.Location = New System.Drawing.Point(97, 192)
        Me.T_Old.Name = "T_Old"
        Me.T_Old.Size = New System.Drawing.Size(101, 20)
        Me.T_Old.TabIndex = 107
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(56, 222)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 106
        Me.Label2.Text = "End:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(56, 198)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 105
        Me.Label1.Text = "Start:"
        '
        'RB_Specified
        '
        Me.RB_Specified.BackColor = System.Drawing.Color.Transparent
        Me.RB_Specified.Checked = False
        Me.RB_Specified.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB_Specified.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RB_Specified.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.RB_Specified.Location = New System.Drawing.Point(8, 169)
        Me.RB_Specified.Name = "RB_Specified"
        Me.RB_Specified.Size = New System.Drawing.Size(77, 21)
        Me.RB_Specified.TabIndex = 5
        Me.RB_Specified.Text = "Specified"
        '
        'RB_LastSixMonths
        '
        Me.RB_LastSixMonths.BackColor = System.Drawing.Color.Transparent
        Me.RB_LastSixMonths.Checked = False
        Me.RB_LastSixMonths.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB_LastSixMonths.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RB_LastSixMonths.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.RB_LastSixMonths.Location = New System.Drawing.Point(8, 142)
        Me.RB_LastSixMonths.Name = "RB_LastSixMonths"
        Me.RB_LastSixMonths.Size = New System.Drawing.Size(115, 21)
        Me.RB_LastSixMonths.TabIndex = 4
        Me.RB_LastSixMonths.Text = "Last Six Months"
        '
        'RB_LastMonth
        '
        Me.RB_LastMonth.BackColor = System.Drawing.Color.Transparent
        Me.RB_LastMonth.Checked = False
        Me.RB_LastMonth.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB_LastMonth.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RB_LastMonth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.RB_LastMonth.Location = New System.Drawing.Point(8, 115)
        Me.RB_LastMonth.Name = "RB_LastMonth"
        Me.RB_LastMonth.Size = New System.Drawing.Size(115, 21)
        Me.RB_LastMonth.TabIndex = 3
        Me.RB_LastMonth.Text = "Last Month"
        '
        'RB_LastWeek
        '
        Me.RB_LastWeek.BackColor = System.Drawing.Color.Transparent
        Me.RB_LastWeek.Checked = False
        Me.RB_LastWeek.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB_LastWeek.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RB_LastWeek.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.RB_LastWeek.Location = New System.Drawing.Point(8, 88)
        Me.RB_LastWeek.Name = "RB_LastWeek"
        Me.RB_LastWeek.Size = New System.Drawing.Size(115, 21)
        Me.RB_LastWeek.TabIndex = 2
        Me.RB_LastWeek.Text = "Last Week"
        '
        'RB_Yesterday
        '
        Me.RB_Yesterday.BackColor = System.Drawing.Color.Transparent
        Me.RB_Yesterday.Checked = False
        Me.RB_Yesterday.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB_Yesterday.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RB_Yesterday.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.RB_Yesterday.Location = New System.Drawing.Point(8, 61)
        Me.RB_Yesterday.Name = "RB_Yesterday"
        Me.RB_Yesterday.Size = New System.Drawing.Size(115, 21)
        Me.RB_Yesterday.TabIndex = 1
        Me.RB_Yesterday.Text = "Yesterday"
        '
        'RB_all
        '
        Me.RB_all.BackColor = System.Drawing.Color.Transparent
        Me.RB_all.Checked = False
        Me.RB_all.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RB_all.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RB_all.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.RB_all.Location = New System.Drawing.Point(8, 34)
        Me.RB_all.Name = "RB_all"
        Me.RB_all.Size = New System.Drawing.Size(115, 21)
        Me.RB_all.TabIndex = 0
        Me.RB_all.Text = "All"
        '
        'LB_BritetroPages
        '
        Me.LB_BritetroPages.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LB_BritetroPages.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LB_BritetroPages.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.LB_BritetroPages.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.LB_BritetroPages.FormattingEnabled = True
        Me.LB_BritetroPages.ImageMember = ""
        Me.LB_BritetroPages.ImageSize = New System.Drawing.Size(16, 16)
        Me.LB_BritetroPages.ItemHeight = 22
        Me.LB_BritetroPages.Location = New System.Drawing.Point(2, 74)
        Me.LB_BritetroPages.Name = "LB_BritetroPages"
        Me.LB_BritetroPages.RowDividerColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LB_BritetroPages.SelectedBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.LB_BritetroPages.SelectedBorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.LB_BritetroPages.SelectedFont = New System.Drawing.Font("Tahoma", 8.0!)
        Me.LB_BritetroPages.SelectedForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.LB_BritetroPages.Size = New System.Drawing.Size(279, 286)
        Me.LB_BritetroPages.TabIndex = 104
        '
        'ColoredContextMenuStrip1
        '
        Me.ColoredContextMenuStrip1.DropShadowEnabled = False
        Me.ColoredContextMenuStrip1.EdgeRound = False
        Me.ColoredContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditToolStripMenuItem})
        Me.ColoredContextMenuStrip1.Name = "MBContextMenuStrip"
        Me.ColoredContextMenuStrip1.ShowImageMargin = False
        Me.ColoredContextMenuStrip1.Size = New System.Drawing.Size(128, 48)
        Me.ColoredContextMenuStrip1.ThinklessColor = System.Drawing.Color.Empty
        Me.ColoredContextMenuStrip1.TrackingColor = System.Drawing.Color.Empty
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.EditToolStripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        '_EditBritetro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(283, 362)
        Me.Controls.Add(Me.ExpandCollapsePanel1)
        Me.Controls.Add(Me.LB_BritetroPages)
        Me.Controls.Add(Me.B_filter)
        Me.Controls.Add(Me.P_TITLE)
        Me.Controls.Add(Me.P_d)
        Me.Controls.Add(Me.P_u)
        Me.Controls.Add(Me.P_r)
        Me.Controls.Add(Me.P_l)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "_EditBritetro"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EditBritetro"
        Me.P_TITLE.ResumeLayout(False)
        Me.P_TITLE.PerformLayout()
        Me.ExpandCollapsePanel1.ResumeLayout(False)
        Me.ExpandCollapsePanel1.PerformLayout()
        Me.ColoredContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents B_filter As System.Windows.Forms.Button
    Friend WithEvents L_apptitle As System.Windows.Forms.Label
    Friend WithEvents P_t As System.Windows.Forms.Panel
    Friend WithEvents P_TITLE As System.Windows.Forms.Panel
    Friend WithEvents Button_close As System.Windows.Forms.Button
    Friend WithEvents P_d As System.Windows.Forms.Panel
    Friend WithEvents P_u As System.Windows.Forms.Panel
    Friend WithEvents P_r As System.Windows.Forms.Panel
    Friend WithEvents P_l As System.Windows.Forms.Panel
    Friend WithEvents ExpandCollapsePanel1 As RenneLin.Panel.ExpandCollapsePanel
    Friend WithEvents RB_Specified As RoundFlatRadiobox
    Friend WithEvents RB_LastSixMonths As RoundFlatRadiobox
    Friend WithEvents RB_LastMonth As RoundFlatRadiobox
    Friend WithEvents RB_LastWeek As RoundFlatRadiobox
    Friend WithEvents RB_Yesterday As RoundFlatRadiobox
    Friend WithEvents RB_all As RoundFlatRadiobox
    Friend WithEvents LB_BritetroPages As ColoredListBox
    Friend WithEvents T_New As System.Windows.Forms.DateTimePicker
    Friend WithEvents T_Old As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ColoredContextMenuStrip1 As ColoredContextMenuStrip
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
