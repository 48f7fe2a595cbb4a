<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class _Share
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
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

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.B_Reddit = New System.Windows.Forms.Button()
        Me.L_apptitle = New System.Windows.Forms.Label()
        Me.P_t = New System.Windows.Forms.Panel()
        Me.P_TITLE = New System.Windows.Forms.Panel()
        Me.Button_close = New System.Windows.Forms.Button()
        Me.P_d = New System.Windows.Forms.Panel()
        Me.P_u = New System.Windows.Forms.Panel()
        Me.P_r = New System.Windows.Forms.Panel()
        Me.P_l = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.B_Pinterest = New System.Windows.Forms.Button()
        Me.B_VK = New System.Windows.Forms.Button()
        Me.B_Tumblr = New System.Windows.Forms.Button()
        Me.B_Facebook = New System.Windows.Forms.Button()
        Me.P_TITLE.SuspendLayout()
        Me.SuspendLayout()
        '
        'B_Reddit
        '
        Me.B_Reddit.BackColor = System.Drawing.Color.White
        Me.B_Reddit.BackgroundImage = Global.SocialMedia_Factory.My.Resources.Resources.Reddit_32
        Me.B_Reddit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.B_Reddit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Reddit.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Reddit.FlatAppearance.BorderSize = 0
        Me.B_Reddit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Reddit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Reddit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Reddit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.B_Reddit.Location = New System.Drawing.Point(16, 44)
        Me.B_Reddit.Name = "B_Reddit"
        Me.B_Reddit.Size = New System.Drawing.Size(32, 32)
        Me.B_Reddit.TabIndex = 97
        Me.B_Reddit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.B_Reddit, "Reddit")
        Me.B_Reddit.UseVisualStyleBackColor = False
        '
        'L_apptitle
        '
        Me.L_apptitle.AutoSize = True
        Me.L_apptitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_apptitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.L_apptitle.Location = New System.Drawing.Point(10, 4)
        Me.L_apptitle.Name = "L_apptitle"
        Me.L_apptitle.Size = New System.Drawing.Size(49, 19)
        Me.L_apptitle.TabIndex = 2
        Me.L_apptitle.Text = "Share"
        '
        'P_t
        '
        Me.P_t.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_t.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_t.Location = New System.Drawing.Point(0, 26)
        Me.P_t.Name = "P_t"
        Me.P_t.Size = New System.Drawing.Size(221, 1)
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
        Me.P_TITLE.Size = New System.Drawing.Size(221, 27)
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
        Me.Button_close.Image = Global.SocialMedia_Factory.My.Resources.Resources.close20
        Me.Button_close.Location = New System.Drawing.Point(172, 0)
        Me.Button_close.Name = "Button_close"
        Me.Button_close.Size = New System.Drawing.Size(49, 26)
        Me.Button_close.TabIndex = 10
        Me.Button_close.UseVisualStyleBackColor = False
        '
        'P_d
        '
        Me.P_d.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_d.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_d.Location = New System.Drawing.Point(2, 260)
        Me.P_d.Name = "P_d"
        Me.P_d.Size = New System.Drawing.Size(221, 2)
        Me.P_d.TabIndex = 101
        '
        'P_u
        '
        Me.P_u.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_u.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_u.Location = New System.Drawing.Point(2, 0)
        Me.P_u.Name = "P_u"
        Me.P_u.Size = New System.Drawing.Size(221, 2)
        Me.P_u.TabIndex = 100
        '
        'P_r
        '
        Me.P_r.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.P_r.Location = New System.Drawing.Point(223, 0)
        Me.P_r.Name = "P_r"
        Me.P_r.Size = New System.Drawing.Size(2, 262)
        Me.P_r.TabIndex = 99
        '
        'P_l
        '
        Me.P_l.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_l.Dock = System.Windows.Forms.DockStyle.Left
        Me.P_l.Location = New System.Drawing.Point(0, 0)
        Me.P_l.Name = "P_l"
        Me.P_l.Size = New System.Drawing.Size(2, 262)
        Me.P_l.TabIndex = 98
        '
        'B_Pinterest
        '
        Me.B_Pinterest.BackColor = System.Drawing.Color.White
        Me.B_Pinterest.BackgroundImage = Global.SocialMedia_Factory.My.Resources.Resources.pinterest_32
        Me.B_Pinterest.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.B_Pinterest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Pinterest.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Pinterest.FlatAppearance.BorderSize = 0
        Me.B_Pinterest.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Pinterest.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Pinterest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Pinterest.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.B_Pinterest.Location = New System.Drawing.Point(54, 44)
        Me.B_Pinterest.Name = "B_Pinterest"
        Me.B_Pinterest.Size = New System.Drawing.Size(32, 32)
        Me.B_Pinterest.TabIndex = 103
        Me.B_Pinterest.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.B_Pinterest, "Pinterest")
        Me.B_Pinterest.UseVisualStyleBackColor = False
        '
        'B_VK
        '
        Me.B_VK.BackColor = System.Drawing.Color.White
        Me.B_VK.BackgroundImage = Global.SocialMedia_Factory.My.Resources.Resources.vk_32
        Me.B_VK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.B_VK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_VK.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_VK.FlatAppearance.BorderSize = 0
        Me.B_VK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_VK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_VK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_VK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.B_VK.Location = New System.Drawing.Point(92, 44)
        Me.B_VK.Name = "B_VK"
        Me.B_VK.Size = New System.Drawing.Size(32, 32)
        Me.B_VK.TabIndex = 104
        Me.B_VK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.B_VK, "VK")
        Me.B_VK.UseVisualStyleBackColor = False
        '
        'B_Tumblr
        '
        Me.B_Tumblr.BackColor = System.Drawing.Color.White
        Me.B_Tumblr.BackgroundImage = Global.SocialMedia_Factory.My.Resources.Resources.Tumblr_32
        Me.B_Tumblr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.B_Tumblr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Tumblr.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Tumblr.FlatAppearance.BorderSize = 0
        Me.B_Tumblr.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Tumblr.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Tumblr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Tumblr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.B_Tumblr.Location = New System.Drawing.Point(130, 44)
        Me.B_Tumblr.Name = "B_Tumblr"
        Me.B_Tumblr.Size = New System.Drawing.Size(32, 32)
        Me.B_Tumblr.TabIndex = 105
        Me.B_Tumblr.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.B_Tumblr, "Tumblr")
        Me.B_Tumblr.UseVisualStyleBackColor = False
        '
        'B_Facebook
        '
        Me.B_Facebook.BackColor = System.Drawing.Color.White
        Me.B_Facebook.BackgroundImage = Global.SocialMedia_Factory.My.Resources.Resources.facebook_32
        Me.B_Facebook.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.B_Facebook.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Facebook.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Facebook.FlatAppearance.BorderSize = 0
        Me.B_Facebook.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Facebook.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Facebook.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Facebook.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.B_Facebook.Location = New System.Drawing.Point(168, 44)
        Me.B_Facebook.Name = "B_Facebook"
        Me.B_Facebook.Size = New System.Drawing.Size(32, 32)
        Me.B_Facebook.TabIndex = 106
        Me.B_Facebook.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.B_Facebook, "Facebook")
        Me.B_Facebook.UseVisualStyleBackColor = False
        '
        '_Share
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(225, 262)
        Me.Controls.Add(Me.B_Facebook)
        Me.Controls.Add(Me.B_Tumblr)
        Me.Controls.Add(Me.B_VK)
        Me.Controls.Add(Me.B_Pinterest)
        Me.Controls.Add(Me.B_Reddit)
        Me.Controls.Add(Me.P_TITLE)
        Me.Controls.Add(Me.P_d)
        Me.Controls.Add(Me.P_u)
        Me.Controls.Add(Me.P_r)
        Me.Controls.Add(Me.P_l)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "_Share"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Share"
        Me.P_TITLE.ResumeLayout(False)
        Me.P_TITLE.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents B_Reddit As System.Windows.Forms.Button
    Friend WithEvents L_apptitle As Label
    Friend WithEvents P_t As Panel
    Friend WithEvents P_TITLE As Panel
    Friend WithEvents Button_close As Button
    Friend WithEvents P_d As Panel
    Friend WithEvents P_u As Panel
    Friend WithEvents P_r As Panel
    Friend WithEvents P_l As Panel
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents B_Pinterest As Button
    Friend WithEvents B_VK As Button
    Friend WithEvents B_Tumblr As Button
    Friend WithEvents B_Facebook As Button
End Class
