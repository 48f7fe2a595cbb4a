<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class _ShareOutput
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.B_Facebook = New System.Windows.Forms.Button()
        Me.B_Tumblr = New System.Windows.Forms.Button()
        Me.B_VK = New System.Windows.Forms.Button()
        Me.B_Pinterest = New System.Windows.Forms.Button()
        Me.B_Reddit = New System.Windows.Forms.Button()
        Me.P_R = New System.Windows.Forms.Panel()
        Me.P_L = New System.Windows.Forms.Panel()
        Me.P_U = New System.Windows.Forms.Panel()
        Me.P_D = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'B_Facebook
        '
        Me.B_Facebook.BackColor = System.Drawing.Color.Transparent
        Me.B_Facebook.BackgroundImage = Global.SocialMedia_Factory.My.Resources.Resources.w_Facebook_32
        Me.B_Facebook.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.B_Facebook.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Facebook.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Facebook.FlatAppearance.BorderSize = 0
        Me.B_Facebook.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.B_Facebook.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.B_Facebook.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Facebook.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.B_Facebook.Location = New System.Drawing.Point(159, 6)
        Me.B_Facebook.Name = "B_Facebook"
        Me.B_Facebook.Size = New System.Drawing.Size(32, 32)
        Me.B_Facebook.TabIndex = 111
        Me.B_Facebook.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.B_Facebook.UseVisualStyleBackColor = False
        '
        'B_Tumblr
        '
        Me.B_Tumblr.BackColor = System.Drawing.Color.Transparent
        Me.B_Tumblr.BackgroundImage = Global.SocialMedia_Factory.My.Resources.Resources.w_Tumblr_32
        Me.B_Tumblr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.B_Tumblr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Tumblr.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Tumblr.FlatAppearance.BorderSize = 0
        Me.B_Tumblr.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.B_Tumblr.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.B_Tumblr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Tumblr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.B_Tumblr.Location = New System.Drawing.Point(121, 6)
        Me.B_Tumblr.Name = "B_Tumblr"
        Me.B_Tumblr.Size = New System.Drawing.Size(32, 32)
        Me.B_Tumblr.TabIndex = 110
        Me.B_Tumblr.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.B_Tumblr.UseVisualStyleBackColor = False
        '
        'B_VK
        '
        Me.B_VK.BackColor = System.Drawing.Color.Transparent
        Me.B_VK.BackgroundImage = Global.SocialMedia_Factory.My.Resources.Resources.w_Vk_32
        Me.B_VK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.B_VK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_VK.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_VK.FlatAppearance.BorderSize = 0
        Me.B_VK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.B_VK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.B_VK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_VK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.B_VK.Location = New System.Drawing.Point(83, 6)
        Me.B_VK.Name = "B_VK"
        Me.B_VK.Size = New System.Drawing.Size(32, 32)
        Me.B_VK.TabIndex = 109
        Me.B_VK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.B_VK.UseVisualStyleBackColor = False
        '
        'B_Pinterest
        '
        Me.B_Pinterest.BackColor = System.Drawing.Color.Transparent
        Me.B_Pinterest.BackgroundImage = Global.SocialMedia_Factory.My.Resources.Resources.w_Pinterest_32
        Me.B_Pinterest.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.B_Pinterest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Pinterest.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Pinterest.FlatAppearance.BorderSize = 0
        Me.B_Pinterest.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.B_Pinterest.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.B_Pinterest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Pinterest.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.B_Pinterest.Location = New System.Drawing.Point(45, 6)
        Me.B_Pinterest.Name = "B_Pinterest"
        Me.B_Pinterest.Size = New System.Drawing.Size(32, 32)
        Me.B_Pinterest.TabIndex = 108
        Me.B_Pinterest.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.B_Pinterest.UseVisualStyleBackColor = False
        '
        'B_Reddit
        '
        Me.B_Reddit.BackColor = System.Drawing.Color.Transparent
        Me.B_Reddit.BackgroundImage = Global.SocialMedia_Factory.My.Resources.Resources.w_Reddit_32
        Me.B_Reddit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.B_Reddit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Reddit.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Reddit.FlatAppearance.BorderSize = 0
        Me.B_Reddit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.B_Reddit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.B_Reddit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Reddit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.B_Reddit.Location = New System.Drawing.Point(7, 6)
        Me.B_Reddit.Name = "B_Reddit"
        Me.B_Reddit.Size = New System.Drawing.Size(32, 32)
        Me.B_Reddit.TabIndex = 107
        Me.B_Reddit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.B_Reddit.UseVisualStyleBackColor = False
        '
        'P_R
        '
        Me.P_R.BackColor = System.Drawing.Color.Orange
        Me.P_R.Dock = System.Windows.Forms.DockStyle.Right
        Me.P_R.Location = New System.Drawing.Point(197, 0)
        Me.P_R.Name = "P_R"
        Me.P_R.Size = New System.Drawing.Size(1, 45)
        Me.P_R.TabIndex = 112
        '
        'P_L
        '
        Me.P_L.BackColor = System.Drawing.Color.Orange
        Me.P_L.Dock = System.Windows.Forms.DockStyle.Left
        Me.P_L.Location = New System.Drawing.Point(0, 0)
        Me.P_L.Name = "P_L"
        Me.P_L.Size = New System.Drawing.Size(1, 45)
        Me.P_L.TabIndex = 113
        '
        'P_U
        '
        Me.P_U.BackColor = System.Drawing.Color.Orange
        Me.P_U.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_U.Location = New System.Drawing.Point(1, 0)
        Me.P_U.Name = "P_U"
        Me.P_U.Size = New System.Drawing.Size(196, 1)
        Me.P_U.TabIndex = 114
        '
        'P_D
        '
        Me.P_D.BackColor = System.Drawing.Color.Orange
        Me.P_D.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_D.Location = New System.Drawing.Point(1, 44)
        Me.P_D.Name = "P_D"
        Me.P_D.Size = New System.Drawing.Size(196, 1)
        Me.P_D.TabIndex = 115
        '
        '_ShareOutput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.Controls.Add(Me.P_D)
        Me.Controls.Add(Me.P_U)
        Me.Controls.Add(Me.P_L)
        Me.Controls.Add(Me.P_R)
        Me.Controls.Add(Me.B_Facebook)
        Me.Controls.Add(Me.B_Tumblr)
        Me.Controls.Add(Me.B_VK)
        Me.Controls.Add(Me.B_Pinterest)
        Me.Controls.Add(Me.B_Reddit)
        Me.Name = "_ShareOutput"
        Me.Size = New System.Drawing.Size(198, 45)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents B_Facebook As Button
    Friend WithEvents B_Tumblr As Button
    Friend WithEvents B_VK As Button
    Friend WithEvents B_Pinterest As Button
    Friend WithEvents B_Reddit As Button
    Friend WithEvents P_R As Panel
    Friend WithEvents P_L As Panel
    Friend WithEvents P_U As Panel
    Friend WithEvents P_D As Panel
End Class
