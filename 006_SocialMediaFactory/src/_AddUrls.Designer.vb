<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class _AddUrls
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(_AddUrls))
        Me.P_TITLE = New System.Windows.Forms.Panel()
        Me.CloseBtn1 = New CloseBtn()
        Me.L_apptitle = New System.Windows.Forms.Label()
        Me.P_t = New System.Windows.Forms.Panel()
        Me.B_OK = New System.Windows.Forms.Button()
        Me.P_d = New System.Windows.Forms.Panel()
        Me.P_u = New System.Windows.Forms.Panel()
        Me.P_r = New System.Windows.Forms.Panel()
        Me.P_l = New System.Windows.Forms.Panel()
        Me.GroupBoxWithTitle1 = New GroupBoxWithTitle()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.AnimatorSplitter1 = New AnimatorSplitter()
        Me.T_UrlsLines = New TextboxWaterMaker()
        Me.P_TITLE.SuspendLayout()
        Me.GroupBoxWithTitle1.SuspendLayout()
        Me.SuspendLayout()
        '
        'P_TITLE
        '
        Me.P_TITLE.BackColor = System.Drawing.Color.White
        Me.P_TITLE.Controls.Add(Me.CloseBtn1)
        Me.P_TITLE.Controls.Add(Me.L_apptitle)
        Me.P_TITLE.Controls.Add(Me.P_t)
        Me.P_TITLE.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_TITLE.Location = New System.Drawing.Point(2, 2)
        Me.P_TITLE.Name = "P_TITLE"
        Me.P_TITLE.Size = New System.Drawing.Size(352, 27)
        Me.P_TITLE.TabIndex = 82
        '
        'CloseBtn1
        '
        Me.CloseBtn1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseBtn1.BackColor = System.Drawing.Color.White
        Me.CloseBtn1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CloseBtn1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CloseBtn1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseBtn1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.CloseBtn1.FlatAppearance.BorderSize = 0
        Me.CloseBtn1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(15, Byte), Integer))
        Me.CloseBtn1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.CloseBtn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CloseBtn1.Image = CType(resources.GetObject("CloseBtn1.Image"), System.Drawing.Image)
        Me.CloseBtn1.Location = New System.Drawing.Point(302, 0)
        Me.CloseBtn1.MaximumSize = New System.Drawing.Size(52, 26)
        Me.CloseBtn1.MinimumSize = New System.Drawing.Size(52, 26)
        Me.CloseBtn1.Name = "CloseBtn1"
        Me.CloseBtn1.Size = New System.Drawing.Size(52, 26)
        Me.CloseBtn1.TabIndex = 13
        Me.CloseBtn1.TabStop = False
        Me.CloseBtn1.UseVisualStyleBackColor = False
        '
        'L_apptitle
        '
        Me.L_apptitle.AutoSize = True
        Me.L_apptitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_apptitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.L_apptitle.Location = New System.Drawing.Point(10, 4)
        Me.L_apptitle.Name = "L_apptitle"
        Me.L_apptitle.Size = New System.Drawing.Size(71, 19)
        Me.L_apptitle.TabIndex = 2
        Me.L_apptitle.Text = "Add Urls"
        '
        'P_t
        '
        Me.P_t.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_t.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_t.Location = New System.Drawing.Point(0, 26)
        Me.P_t.Name = "P_t"
        Me.P_t.Size = New System.Drawing.Size(352, 1)
        Me.P_t.TabIndex = 12
        '
        'B_OK
        '
        Me.B_OK.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.B_OK.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_OK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_OK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_OK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.B_OK.Location = New System.Drawing.Point(133, 292)
        Me.B_OK.Name = "B_OK"
        Me.B_OK.Size = New System.Drawing.Size(91, 26)
        Me.B_OK.TabIndex = 11
        Me.B_OK.Text = "OK"
        Me.B_OK.UseVisualStyleBackColor = False
        '
        'P_d
        '
        Me.P_d.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_d.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_d.Location = New System.Drawing.Point(2, 332)
        Me.P_d.Name = "P_d"
        Me.P_d.Size = New System.Drawing.Size(352, 2)
        Me.P_d.TabIndex = 81
        '
        'P_u
        '
        Me.P_u.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_u.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_u.Location = New System.Drawing.Point(2, 0)
        Me.P_u.Name = "P_u"
        Me.P_u.Size = New System.Drawing.Size(352, 2)
        Me.P_u.TabIndex = 80
        '
        'P_r
        '
        Me.P_r.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.P_r.Location = New System.Drawing.Point(354, 0)
        Me.P_r.Name = "P_r"
        Me.P_r.Size = New System.Drawing.Size(2, 334)
        Me.P_r.TabIndex = 79
        '
        'P_l
        '
        Me.P_l.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_l.Dock = System.Windows.Forms.DockStyle.Left
        Me.P_l.Location = New System.Drawing.Point(0, 0)
        Me.P_l.Name = "P_l"
        Me.P_l.Size = New System.Drawing.Size(2, 334)
        Me.P_l.TabIndex = 78
        '
        'GroupBoxWithTitle1
        '
        Me.GroupBoxWithTitle1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxWithTitle1.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBoxWithTitle1.Controls.Add(Me.AnimatorSplitter1)
        Me.GroupBoxWithTitle1.Controls.Add(Me.T_UrlsLines)
        Me.GroupBoxWithTitle1.GroupboxBorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GroupBoxWithTitle1.Location = New System.Drawing.Point(8, 35)
        Me.GroupBoxWithTitle1.MinimumSize = New System.Drawing.Size(136, 50)
        Me.GroupBoxWithTitle1.Name = "GroupBoxWithTitle1"
        Me.GroupBoxWithTitle1.Padding = New System.Windows.Forms.Padding(5, 28, 5, 5)
        Me.GroupBoxWithTitle1.Size = New System.Drawing.Size(340, 234)
        Me.GroupBoxWithTitle1.TabIndex = 88
        Me.GroupBoxWithTitle1.Text = "Urls"
        Me.GroupBoxWithTitle1.TitleboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GroupBoxWithTitle1.TitleboxBorderColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GroupBoxWithTitle1.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GroupBoxWithTitle1.TitleTextAlignment = System.Drawing.StringAlignment.Center
        Me.GroupBoxWithTitle1.TitleTextFont = New System.Drawing.Font("Tahoma", 9.0!)
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(5, 94)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(330, 127)
        Me.FlowLayoutPanel1.TabIndex = 91
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'AnimatorSplitter1
        '
        Me.AnimatorSplitter1.AnimationDelay = 20
        Me.AnimatorSplitter1.AnimationStep = 20
        Me.AnimatorSplitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.AnimatorSplitter1.BorderStyle3D = System.Windows.Forms.Border3DStyle.Flat
        Me.AnimatorSplitter1.ControlToHide = Me.FlowLayoutPanel1
        Me.AnimatorSplitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.AnimatorSplitter1.ExpandParentForm = False
        Me.AnimatorSplitter1.Location = New System.Drawing.Point(5, 221)
        Me.AnimatorSplitter1.Name = "AnimatorSplitter1"
        Me.AnimatorSplitter1.TabIndex = 90
        Me.AnimatorSplitter1.TabStop = False
        Me.AnimatorSplitter1.UseAnimations = True
        Me.AnimatorSplitter1.VisualStyle = RenneLin.Splitter.VisualStyles.Aqua
        '
        'T_UrlsLines
        '
        Me.T_UrlsLines.Dock = System.Windows.Forms.DockStyle.Fill
        Me.T_UrlsLines.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.T_UrlsLines.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.T_UrlsLines.Location = New System.Drawing.Point(5, 28)
        Me.T_UrlsLines.Multiline = True
        Me.T_UrlsLines.Name = "T_UrlsLines"
        Me.T_UrlsLines.Size = New System.Drawing.Size(330, 201)
        Me.T_UrlsLines.TabIndex = 0
        Me.T_UrlsLines.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_UrlsLines.WaterMarkText = "Enter one url per line..."
        '
        '_AddUrls
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(356, 334)
        Me.Controls.Add(Me.GroupBoxWithTitle1)
        Me.Controls.Add(Me.B_OK)
        Me.Controls.Add(Me.P_TITLE)
        Me.Controls.Add(Me.P_d)
        Me.Controls.Add(Me.P_u)
        Me.Controls.Add(Me.P_r)
        Me.Controls.Add(Me.P_l)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "_AddUrls"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AddUrls"
        Me.P_TITLE.ResumeLayout(False)
        Me.P_TITLE.PerformLayout()
        Me.GroupBoxWithTitle1.ResumeLayout(False)
        Me.GroupBoxWithTitle1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents P_TITLE As Panel
    Friend WithEvents L_apptitle As Label
    Friend WithEvents P_t As Panel
    Friend WithEvents B_OK As Button
    Friend WithEvents P_d As Panel
    Friend WithEvents P_u As Panel
    Friend WithEvents P_r As Panel
    Friend WithEvents P_l As Panel
    Friend WithEvents GroupBoxWithTitle1 As GroupBoxWithTitle
    Friend WithEvents T_UrlsLines As TextboxWaterMaker
    Friend WithEvents CloseBtn1 As CloseBtn
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents AnimatorSplitter1 As AnimatorSplitter
End Class
