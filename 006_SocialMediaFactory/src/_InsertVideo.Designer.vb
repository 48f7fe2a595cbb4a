<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class _InsertVideo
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
        Me.B_Insert = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.L_apptitle = New System.Windows.Forms.Label()
        Me.P_t = New System.Windows.Forms.Panel()
        Me.P_TITLE = New System.Windows.Forms.Panel()
        Me.Button_close = New System.Windows.Forms.Button()
        Me.P_d = New System.Windows.Forms.Panel()
        Me.P_u = New System.Windows.Forms.Panel()
        Me.P_r = New System.Windows.Forms.Panel()
        Me.P_l = New System.Windows.Forms.Panel()
        Me.GroupBoxWithTitle1 = New GroupBoxWithTitle()
        Me.T_Height = New GoogleMDTextBox()
        Me.T_Width = New GoogleMDTextBox()
        Me.T_CSSStyle = New GoogleMDTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.T_YoutubeUrl = New GoogleMDTextBox()
        Me.P_TITLE.SuspendLayout()
        Me.GroupBoxWithTitle1.SuspendLayout()
        Me.SuspendLayout()
        '
        'B_Insert
        '
        Me.B_Insert.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Insert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Insert.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.B_Insert.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Insert.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_Insert.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Insert.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Insert.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.B_Insert.Location = New System.Drawing.Point(112, 208)
        Me.B_Insert.Name = "B_Insert"
        Me.B_Insert.Size = New System.Drawing.Size(91, 26)
        Me.B_Insert.TabIndex = 97
        Me.B_Insert.Text = "Insert"
        Me.B_Insert.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(144, 121)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 96
        Me.Label3.Text = "Height:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(40, 121)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 95
        Me.Label2.Text = "Width:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(9, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.TabIndex = 94
        Me.Label1.Text = "Youtube video url:"
        '
        'L_apptitle
        '
        Me.L_apptitle.AutoSize = True
        Me.L_apptitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_apptitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.L_apptitle.Location = New System.Drawing.Point(10, 4)
        Me.L_apptitle.Name = "L_apptitle"
        Me.L_apptitle.Size = New System.Drawing.Size(95, 19)
        Me.L_apptitle.TabIndex = 2
        Me.L_apptitle.Text = "Insert Video"
        '
        'P_t
        '
        Me.P_t.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_t.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_t.Location = New System.Drawing.Point(0, 26)
        Me.P_t.Name = "P_t"
        Me.P_t.Size = New System.Drawing.Size(311, 1)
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
        Me.P_TITLE.Size = New System.Drawing.Size(311, 27)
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
        Me.Button_close.Location = New System.Drawing.Point(262, 0)
        Me.Button_close.Name = "Button_close"
        Me.Button_close.Size = New System.Drawing.Size(49, 26)
        Me.Button_close.TabIndex = 10
        Me.Button_close.UseVisualStyleBackColor = False
        '
        'P_d
        '
        Me.P_d.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_d.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_d.Location = New System.Drawing.Point(2, 251)
        Me.P_d.Name = "P_d"
        Me.P_d.Size = New System.Drawing.Size(311, 2)
        Me.P_d.TabIndex = 101
        '
        'P_u
        '
        Me.P_u.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_u.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_u.Location = New System.Drawing.Point(2, 0)
        Me.P_u.Name = "P_u"
        Me.P_u.Size = New System.Drawing.Size(311, 2)
        Me.P_u.TabIndex = 100
        '
        'P_r
        '
        Me.P_r.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.P_r.Location = New System.Drawing.Point(313, 0)
        Me.P_r.Name = "P_r"
        Me.P_r.Size = New System.Drawing.Size(2, 253)
        Me.P_r.TabIndex = 99
        '
        'P_l
        '
        Me.P_l.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_l.Dock = System.Windows.Forms.DockStyle.Left
        Me.P_l.Location = New System.Drawing.Point(0, 0)
        Me.P_l.Name = "P_l"
        Me.P_l.Size = New System.Drawing.Size(2, 253)
        Me.P_l.TabIndex = 98
        '
        'GroupBoxWithTitle1
        '
        Me.GroupBoxWithTitle1.BackColor = System.Drawing.Color.White
        Me.GroupBoxWithTitle1.Controls.Add(Me.T_Height)
        Me.GroupBoxWithTitle1.Controls.Add(Me.T_Width)
        Me.GroupBoxWithTitle1.Controls.Add(Me.Label3)
        Me.GroupBoxWithTitle1.Controls.Add(Me.T_CSSStyle)
        Me.GroupBoxWithTitle1.Controls.Add(Me.Label2)
        Me.GroupBoxWithTitle1.Controls.Add(Me.Label4)
        Me.GroupBoxWithTitle1.Controls.Add(Me.T_YoutubeUrl)
        Me.GroupBoxWithTitle1.Controls.Add(Me.Label1)
        Me.GroupBoxWithTitle1.GroupboxBorderColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GroupBoxWithTitle1.Location = New System.Drawing.Point(12, 35)
        Me.GroupBoxWithTitle1.MinimumSize = New System.Drawing.Size(136, 50)
        Me.GroupBoxWithTitle1.Name = "GroupBoxWithTitle1"
        Me.GroupBoxWithTitle1.Padding = New System.Windows.Forms.Padding(5, 28, 5, 5)
        Me.GroupBoxWithTitle1.Size = New System.Drawing.Size(291, 157)
        Me.GroupBoxWithTitle1.TabIndex = 103
        Me.GroupBoxWithTitle1.Text = "Insert Video"
        Me.GroupBoxWithTitle1.TitleboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GroupBoxWithTitle1.TitleboxBorderColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GroupBoxWithTitle1.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GroupBoxWithTitle1.TitleTextAlignment = System.Drawing.StringAlignment.Center
        Me.GroupBoxWithTitle1.TitleTextFont = New System.Drawing.Font("Tahoma", 9.0!)
        '
        'T_Height
        '
        Me.T_Height.FocusedColor = "#508ef5"
        Me.T_Height.FontColor = "#999999"
        Me.T_Height.IsEnabled = True
        Me.T_Height.Location = New System.Drawing.Point(186, 117)
        Me.T_Height.MaxLength = 32767
        Me.T_Height.Multiline = False
        Me.T_Height.Name = "T_Height"
        Me.T_Height.ReadOnly = False
        Me.T_Height.Size = New System.Drawing.Size(65, 24)
        Me.T_Height.TabIndex = 99
        Me.T_Height.Text = "315"
        Me.T_Height.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.T_Height.UseSystemPasswordChar = False
        '
        'T_Width
        '
        Me.T_Width.FocusedColor = "#508ef5"
        Me.T_Width.FontColor = "#999999"
        Me.T_Width.IsEnabled = True
        Me.T_Width.Location = New System.Drawing.Point(79, 117)
        Me.T_Width.MaxLength = 32767
        Me.T_Width.Multiline = False
        Me.T_Width.Name = "T_Width"
        Me.T_Width.ReadOnly = False
        Me.T_Width.Size = New System.Drawing.Size(65, 24)
        Me.T_Width.TabIndex = 98
        Me.T_Width.Text = "420"
        Me.T_Width.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.T_Width.UseSystemPasswordChar = False
        '
        'T_CSSStyle
        '
        Me.T_CSSStyle.FocusedColor = "#508ef5"
        Me.T_CSSStyle.FontColor = "#999999"
        Me.T_CSSStyle.IsEnabled = True
        Me.T_CSSStyle.Location = New System.Drawing.Point(13, 87)
        Me.T_CSSStyle.MaxLength = 32767
        Me.T_CSSStyle.Multiline = False
        Me.T_CSSStyle.Name = "T_CSSStyle"
        Me.T_CSSStyle.ReadOnly = False
        Me.T_CSSStyle.Size = New System.Drawing.Size(265, 24)
        Me.T_CSSStyle.TabIndex = 97
        Me.T_CSSStyle.Text = "border:1px;border-style:solid;border-color:gray;"
        Me.T_CSSStyle.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.T_CSSStyle.UseSystemPasswordChar = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(9, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 96
        Me.Label4.Text = "CSS style:"
        '
        'T_YoutubeUrl
        '
        Me.T_YoutubeUrl.FocusedColor = "#508ef5"
        Me.T_YoutubeUrl.FontColor = "#999999"
        Me.T_YoutubeUrl.IsEnabled = True
        Me.T_YoutubeUrl.Location = New System.Drawing.Point(13, 44)
        Me.T_YoutubeUrl.MaxLength = 32767
        Me.T_YoutubeUrl.Multiline = False
        Me.T_YoutubeUrl.Name = "T_YoutubeUrl"
        Me.T_YoutubeUrl.ReadOnly = False
        Me.T_YoutubeUrl.Size = New System.Drawing.Size(265, 24)
        Me.T_YoutubeUrl.TabIndex = 95
        Me.T_YoutubeUrl.TextAlignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_YoutubeUrl.UseSystemPasswordChar = False
        '
        '_InsertVideo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(315, 253)
        Me.Controls.Add(Me.GroupBoxWithTitle1)
        Me.Controls.Add(Me.B_Insert)
        Me.Controls.Add(Me.P_TITLE)
        Me.Controls.Add(Me.P_d)
        Me.Controls.Add(Me.P_u)
        Me.Controls.Add(Me.P_r)
        Me.Controls.Add(Me.P_l)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "_InsertVideo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "InsertVideo"
        Me.P_TITLE.ResumeLayout(False)
        Me.P_TITLE.PerformLayout()
        Me.GroupBoxWithTitle1.ResumeLayout(False)
        Me.GroupBoxWithTitle1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents B_Insert As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents L_apptitle As Label
    Friend WithEvents P_t As Panel
    Friend WithEvents P_TITLE As Panel
    Friend WithEvents Button_close As Button
    Friend WithEvents P_d As Panel
    Friend WithEvents P_u As Panel
    Friend WithEvents P_r As Panel
    Friend WithEvents P_l As Panel
    Friend WithEvents GroupBoxWithTitle1 As GroupBoxWithTitle
    Friend WithEvents T_Height As GoogleMDTextBox
    Friend WithEvents T_Width As GoogleMDTextBox
    Friend WithEvents T_CSSStyle As GoogleMDTextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents T_YoutubeUrl As GoogleMDTextBox
End Class
