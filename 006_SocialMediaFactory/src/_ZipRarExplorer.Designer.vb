<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class _ZipRarExplorer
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
        Me.components = New System.ComponentModel.Container()
        Me.L_apptitle = New System.Windows.Forms.Label()
        Me.P_t = New System.Windows.Forms.Panel()
        Me.P_TITLE = New System.Windows.Forms.Panel()
        Me.Button_close = New System.Windows.Forms.Button()
        Me.P_d = New System.Windows.Forms.Panel()
        Me.P_u = New System.Windows.Forms.Panel()
        Me.P_r = New System.Windows.Forms.Panel()
        Me.P_l = New System.Windows.Forms.Panel()
        Me.B_addAllChecked = New System.Windows.Forms.Button()
        Me.TreeListView1 = New WinControls.ListView.TreeListView()
        Me.ContainerColumnHeader1 = New WinControls.ListView.ContainerColumnHeader()
        Me.ContainerColumnHeader3 = New WinControls.ListView.ContainerColumnHeader()
        Me.T_CompressFilePath = New SocialMedia_Factory.TextboxButton()
        Me.P_TITLE.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_apptitle
        '
        Me.L_apptitle.AutoSize = True
        Me.L_apptitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_apptitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.L_apptitle.Location = New System.Drawing.Point(10, 4)
        Me.L_apptitle.Name = "L_apptitle"
        Me.L_apptitle.Size = New System.Drawing.Size(172, 19)
        Me.L_apptitle.TabIndex = 2
        Me.L_apptitle.Text = "Compress File Explorer"
        '
        'P_t
        '
        Me.P_t.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_t.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_t.Location = New System.Drawing.Point(0, 26)
        Me.P_t.Name = "P_t"
        Me.P_t.Size = New System.Drawing.Size(347, 1)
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
        Me.P_TITLE.Size = New System.Drawing.Size(347, 27)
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
        Me.Button_close.Location = New System.Drawing.Point(298, 0)
        Me.Button_close.Name = "Button_close"
        Me.Button_close.Size = New System.Drawing.Size(49, 26)
        Me.Button_close.TabIndex = 10
        Me.Button_close.UseVisualStyleBackColor = False
        '
        'P_d
        '
        Me.P_d.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_d.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_d.Location = New System.Drawing.Point(2, 301)
        Me.P_d.Name = "P_d"
        Me.P_d.Size = New System.Drawing.Size(347, 2)
        Me.P_d.TabIndex = 101
        '
        'P_u
        '
        Me.P_u.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_u.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_u.Location = New System.Drawing.Point(2, 0)
        Me.P_u.Name = "P_u"
        Me.P_u.Size = New System.Drawing.Size(347, 2)
        Me.P_u.TabIndex = 100
        '
        'P_r
        '
        Me.P_r.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.P_r.Location = New System.Drawing.Point(349, 0)
        Me.P_r.Name = "P_r"
        Me.P_r.Size = New System.Drawing.Size(2, 303)
        Me.P_r.TabIndex = 99
        '
        'P_l
        '
        Me.P_l.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_l.Dock = System.Windows.Forms.DockStyle.Left
        Me.P_l.Location = New System.Drawing.Point(0, 0)
        Me.P_l.Name = "P_l"
        Me.P_l.Size = New System.Drawing.Size(2, 303)
        Me.P_l.TabIndex = 98
        '
        'B_addAllChecked
        '
        Me.B_addAllChecked.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_addAllChecked.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_addAllChecked.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.B_addAllChecked.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_addAllChecked.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_addAllChecked.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_addAllChecked.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_addAllChecked.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.B_addAllChecked.Image = Global.SocialMedia_Factory.My.Resources.Resources.tickbox_16
        Me.B_addAllChecked.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.B_addAllChecked.Location = New System.Drawing.Point(109, 267)
        Me.B_addAllChecked.Name = "B_addAllChecked"
        Me.B_addAllChecked.Size = New System.Drawing.Size(133, 24)
        Me.B_addAllChecked.TabIndex = 107
        Me.B_addAllChecked.Text = "Add checked images"
        Me.B_addAllChecked.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.B_addAllChecked.UseVisualStyleBackColor = False
        '
        'TreeListView1
        '
        Me.TreeListView1.AllowDefaultDragDrop = True
        Me.TreeListView1.AllowDrop = True
        Me.TreeListView1.BorderStyle = WinControls.ListView.Enums.BorderStyleType.None
        Me.TreeListView1.CheckBoxes = True
        Me.TreeListView1.CheckBoxSelection = System.Windows.Forms.ItemActivation.OneClick
        Me.TreeListView1.Columns.AddRange(New WinControls.ListView.ContainerColumnHeader() {Me.ContainerColumnHeader1, Me.ContainerColumnHeader3})
        Me.TreeListView1.ColumnSortColorEnabled = True
        Me.TreeListView1.DefaultImageIndex = -1
        Me.TreeListView1.DefaultSelectedImageIndex = 2
        Me.TreeListView1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TreeListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeListView1.GridLines = WinControls.ListView.ContainerListView.GridLineSelections.Horizontal
        Me.TreeListView1.Location = New System.Drawing.Point(2, 59)
        Me.TreeListView1.MultiSelect = True
        Me.TreeListView1.Name = "TreeListView1"
        Me.TreeListView1.RowHeight = 24
        Me.TreeListView1.Size = New System.Drawing.Size(347, 202)
        Me.TreeListView1.TabIndex = 106
        '
        'ContainerColumnHeader1
        '
        Me.ContainerColumnHeader1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ContainerColumnHeader1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ContainerColumnHeader1.Text = "Name"
        Me.ContainerColumnHeader1.Width = 250
        '
        'ContainerColumnHeader3
        '
        Me.ContainerColumnHeader3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ContainerColumnHeader3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ContainerColumnHeader3.Text = "Size"
        Me.ContainerColumnHeader3.Width = 70
        '
        'T_CompressFilePath
        '
        Me.T_CompressFilePath.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_CompressFilePath.ButtonBorderSize = 0
        Me.T_CompressFilePath.FilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.forwardbutton_16
        Me.T_CompressFilePath.UnFilledButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.forwardbutton_16
        Me.T_CompressFilePath.HoverButtonImage = Global.SocialMedia_Factory.My.Resources.Resources.forwardbutton_16
        Me.T_CompressFilePath.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.T_CompressFilePath.ButtonMouseOverBackColor = System.Drawing.Color.White
        Me.T_CompressFilePath.Dock = System.Windows.Forms.DockStyle.Top
        Me.T_CompressFilePath.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_CompressFilePath.ForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.T_CompressFilePath.Location = New System.Drawing.Point(2, 29)
        Me.T_CompressFilePath.MaxLength = 32767
        Me.T_CompressFilePath.MultiLine = False
        Me.T_CompressFilePath.Name = "T_CompressFilePath"
        Me.T_CompressFilePath.ReadOnly = False
        Me.T_CompressFilePath.Size = New System.Drawing.Size(347, 30)
        Me.T_CompressFilePath.TabIndex = 108
        Me.T_CompressFilePath.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_CompressFilePath.ToolTipButton = "_ToolTipButton"
        Me.T_CompressFilePath.ToolTipTextbox = "TextBoxtoolTip"
        Me.T_CompressFilePath.UseSystemPasswordChar = False
        Me.T_CompressFilePath.WaterMarkColor = System.Drawing.Color.Gray
        Me.T_CompressFilePath.WaterMarkText = "local Compress file path..."
        '
        '_ZipRarExplorer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(351, 303)
        Me.Controls.Add(Me.TreeListView1)
        Me.Controls.Add(Me.T_CompressFilePath)
        Me.Controls.Add(Me.B_addAllChecked)
        Me.Controls.Add(Me.P_TITLE)
        Me.Controls.Add(Me.P_d)
        Me.Controls.Add(Me.P_u)
        Me.Controls.Add(Me.P_r)
        Me.Controls.Add(Me.P_l)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "_ZipRarExplorer"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "_ZipRarExplorer"
        Me.P_TITLE.ResumeLayout(False)
        Me.P_TITLE.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents L_apptitle As System.Windows.Forms.Label
    Friend WithEvents P_t As System.Windows.Forms.Panel
    Friend WithEvents P_TITLE As System.Windows.Forms.Panel
    Friend WithEvents Button_close As System.Windows.Forms.Button
    Friend WithEvents P_d As System.Windows.Forms.Panel
    Friend WithEvents P_u As System.Windows.Forms.Panel
    Friend WithEvents P_r As System.Windows.Forms.Panel
    Friend WithEvents P_l As System.Windows.Forms.Panel
    Friend WithEvents B_addAllChecked As System.Windows.Forms.Button
    Friend WithEvents T_CompressFilePath As SocialMedia_Factory.TextboxButton
    Friend WithEvents TreeListView1 As WinControls.ListView.TreeListView
    Friend WithEvents ContainerColumnHeader1 As WinControls.ListView.ContainerColumnHeader
    Friend WithEvents ContainerColumnHeader3 As WinControls.ListView.ContainerColumnHeader
End Class
