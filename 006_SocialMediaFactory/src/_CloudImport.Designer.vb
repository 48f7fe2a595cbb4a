<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class _CloudImport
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
        Me.L_apptitle = New System.Windows.Forms.Label()
        Me.P_t = New System.Windows.Forms.Panel()
        Me.P_TITLE = New System.Windows.Forms.Panel()
        Me.Button_close = New System.Windows.Forms.Button()
        Me.P_d = New System.Windows.Forms.Panel()
        Me.P_u = New System.Windows.Forms.Panel()
        Me.P_r = New System.Windows.Forms.Panel()
        Me.P_l = New System.Windows.Forms.Panel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TV_Files = New System.Windows.Forms.TreeView()
        Me.P_Bottom = New System.Windows.Forms.Panel()
        Me.B_Import = New System.Windows.Forms.Button()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.flb = New SocialMedia_Factory.FolderAddressBar()
        Me.flbWebDav = New SocialMedia_Factory.FolderAddressBar()
        Me.P_TITLE.SuspendLayout()
        Me.P_Bottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_apptitle
        '
        Me.L_apptitle.AutoSize = True
        Me.L_apptitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_apptitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.L_apptitle.Location = New System.Drawing.Point(10, 4)
        Me.L_apptitle.Name = "L_apptitle"
        Me.L_apptitle.Size = New System.Drawing.Size(146, 19)
        Me.L_apptitle.TabIndex = 2
        Me.L_apptitle.Text = "Import From Cloud"
        '
        'P_t
        '
        Me.P_t.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_t.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_t.Location = New System.Drawing.Point(0, 26)
        Me.P_t.Name = "P_t"
        Me.P_t.Size = New System.Drawing.Size(584, 1)
        Me.P_t.TabIndex = 12
        '
        'P_TITLE
        '
        Me.P_TITLE.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.P_TITLE.Controls.Add(Me.L_apptitle)
        Me.P_TITLE.Controls.Add(Me.P_t)
        Me.P_TITLE.Controls.Add(Me.Button_close)
        Me.P_TITLE.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_TITLE.Location = New System.Drawing.Point(2, 2)
        Me.P_TITLE.Name = "P_TITLE"
        Me.P_TITLE.Size = New System.Drawing.Size(584, 27)
        Me.P_TITLE.TabIndex = 102
        '
        'Button_close
        '
        Me.Button_close.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_close.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Button_close.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_close.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_close.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.Button_close.FlatAppearance.BorderSize = 0
        Me.Button_close.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.Button_close.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Button_close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_close.Image = My.Resources.Resources.close20
        Me.Button_close.Location = New System.Drawing.Point(535, 0)
        Me.Button_close.Name = "Button_close"
        Me.Button_close.Size = New System.Drawing.Size(49, 26)
        Me.Button_close.TabIndex = 10
        Me.Button_close.UseVisualStyleBackColor = False
        '
        'P_d
        '
        Me.P_d.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_d.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_d.Location = New System.Drawing.Point(2, 333)
        Me.P_d.Name = "P_d"
        Me.P_d.Size = New System.Drawing.Size(584, 2)
        Me.P_d.TabIndex = 101
        '
        'P_u
        '
        Me.P_u.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_u.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_u.Location = New System.Drawing.Point(2, 0)
        Me.P_u.Name = "P_u"
        Me.P_u.Size = New System.Drawing.Size(584, 2)
        Me.P_u.TabIndex = 100
        '
        'P_r
        '
        Me.P_r.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.P_r.Location = New System.Drawing.Point(586, 0)
        Me.P_r.Name = "P_r"
        Me.P_r.Size = New System.Drawing.Size(2, 335)
        Me.P_r.TabIndex = 99
        '
        'P_l
        '
        Me.P_l.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_l.Dock = System.Windows.Forms.DockStyle.Left
        Me.P_l.Location = New System.Drawing.Point(0, 0)
        Me.P_l.Name = "P_l"
        Me.P_l.Size = New System.Drawing.Size(2, 335)
        Me.P_l.TabIndex = 98
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(2, 29)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(584, 304)
        Me.FlowLayoutPanel1.TabIndex = 103
        '
        'TV_Files
        '
        Me.TV_Files.Dock = System.Windows.Forms.DockStyle.Right
        Me.TV_Files.HideSelection = False
        Me.TV_Files.Location = New System.Drawing.Point(286, 29)
        Me.TV_Files.Name = "TV_Files"
        Me.TV_Files.Size = New System.Drawing.Size(300, 274)
        Me.TV_Files.TabIndex = 104
        '
        'P_Bottom
        '
        Me.P_Bottom.BackColor = System.Drawing.Color.White
        Me.P_Bottom.Controls.Add(Me.StatusLabel)
        Me.P_Bottom.Controls.Add(Me.flbWebDav)
        Me.P_Bottom.Controls.Add(Me.flb)
        Me.P_Bottom.Controls.Add(Me.B_Import)
        Me.P_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_Bottom.Location = New System.Drawing.Point(2, 303)
        Me.P_Bottom.Name = "P_Bottom"
        Me.P_Bottom.Size = New System.Drawing.Size(584, 30)
        Me.P_Bottom.TabIndex = 105
        '
        'B_Import
        '
        Me.B_Import.Dock = System.Windows.Forms.DockStyle.Right
        Me.B_Import.Enabled = False
        Me.B_Import.Location = New System.Drawing.Point(509, 0)
        Me.B_Import.Name = "B_Import"
        Me.B_Import.Size = New System.Drawing.Size(75, 30)
        Me.B_Import.TabIndex = 0
        Me.B_Import.Text = "Import"
        '
        'flb
        '
        Me.flb.Dock = System.Windows.Forms.DockStyle.Left
        Me.flb.Location = New System.Drawing.Point(0, 0)
        Me.flb.Name = "flb"
        Me.flb.Size = New System.Drawing.Size(220, 20)
        Me.flb.TabIndex = 1
        Me.flb.Visible = False
        '
        'flbWebDav
        '
        Me.flbWebDav.Dock = System.Windows.Forms.DockStyle.Left
        Me.flbWebDav.Location = New System.Drawing.Point(220, 0)
        Me.flbWebDav.Name = "flbWebDav"
        Me.flbWebDav.ReadOnly = True
        Me.flbWebDav.Size = New System.Drawing.Size(220, 20)
        Me.flbWebDav.TabIndex = 2
        Me.flbWebDav.Visible = False
        '
        'StatusLabel
        '
        Me.StatusLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatusLabel.Location = New System.Drawing.Point(0, 0)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_CloudImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(588, 335)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.TV_Files)
        Me.Controls.Add(Me.P_Bottom)
        Me.Controls.Add(Me.P_TITLE)
        Me.Controls.Add(Me.P_d)
        Me.Controls.Add(Me.P_u)
        Me.Controls.Add(Me.P_r)
        Me.Controls.Add(Me.P_l)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "_CloudImport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Import From Cloud"
        Me.P_TITLE.ResumeLayout(False)
        Me.P_TITLE.PerformLayout()
        Me.P_Bottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents L_apptitle As Label
    Friend WithEvents P_t As Panel
    Friend WithEvents P_TITLE As Panel
    Friend WithEvents Button_close As Button
    Friend WithEvents P_d As Panel
    Friend WithEvents P_u As Panel
    Friend WithEvents P_r As Panel
    Friend WithEvents P_l As Panel
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents TV_Files As TreeView
    Friend WithEvents P_Bottom As Panel
    Friend WithEvents B_Import As Button
    Friend WithEvents StatusLabel As Label
    Friend WithEvents flb As FolderAddressBar
    Friend WithEvents flbWebDav As FolderAddressBar
End Class
