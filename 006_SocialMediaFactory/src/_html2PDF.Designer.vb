<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class _html2PDF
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
        Me.L_jobID = New System.Windows.Forms.Label()
        Me.Button_close = New System.Windows.Forms.Button()
        Me.P_d = New System.Windows.Forms.Panel()
        Me.P_u = New System.Windows.Forms.Panel()
        Me.P_r = New System.Windows.Forms.Panel()
        Me.P_l = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.B_ShowHistory = New System.Windows.Forms.Label()
        Me.GroupBoxWithTitle1 = New SocialMedia_Factory.GroupBoxWithTitle()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.B_Start = New System.Windows.Forms.Button()
        Me.CBox_Html2PdfServer = New SocialMedia_Factory.ArrowComboBox()
        Me.ProgressBar1 = New SocialMedia_Factory.GoogleMDProgressBar()
        Me.PleaseWait1 = New SocialMedia_Factory.TransparentIndicator()
        Me.T_Output = New SocialMedia_Factory.TextboxButton()
        Me.GroupBoxWithTitle2 = New SocialMedia_Factory.GroupBoxWithTitle()
        Me.P_TITLE.SuspendLayout()
        Me.GroupBoxWithTitle1.SuspendLayout()
        Me.GroupBoxWithTitle2.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_apptitle
        '
        Me.L_apptitle.AutoSize = True
        Me.L_apptitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_apptitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.L_apptitle.Location = New System.Drawing.Point(10, 4)
        Me.L_apptitle.Name = "L_apptitle"
        Me.L_apptitle.Size = New System.Drawing.Size(97, 19)
        Me.L_apptitle.TabIndex = 2
        Me.L_apptitle.Text = "HTML 2 PDF"
        '
        'P_t
        '
        Me.P_t.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_t.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_t.Location = New System.Drawing.Point(0, 26)
        Me.P_t.Name = "P_t"
        Me.P_t.Size = New System.Drawing.Size(336, 1)
        Me.P_t.TabIndex = 12
        '
        'P_TITLE
        '
        Me.P_TITLE.BackColor = System.Drawing.Color.White
        Me.P_TITLE.Controls.Add(Me.L_jobID)
        Me.P_TITLE.Controls.Add(Me.L_apptitle)
        Me.P_TITLE.Controls.Add(Me.P_t)
        Me.P_TITLE.Controls.Add(Me.Button_close)
        Me.P_TITLE.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_TITLE.Location = New System.Drawing.Point(2, 2)
        Me.P_TITLE.Name = "P_TITLE"
        Me.P_TITLE.Size = New System.Drawing.Size(336, 27)
        Me.P_TITLE.TabIndex = 102
        '
        'L_jobID
        '
        Me.L_jobID.AutoSize = True
        Me.L_jobID.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_jobID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.L_jobID.Location = New System.Drawing.Point(102, 13)
        Me.L_jobID.Name = "L_jobID"
        Me.L_jobID.Size = New System.Drawing.Size(11, 10)
        Me.L_jobID.TabIndex = 13
        Me.L_jobID.Text = "--"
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
        Me.Button_close.Location = New System.Drawing.Point(287, 0)
        Me.Button_close.Name = "Button_close"
        Me.Button_close.Size = New System.Drawing.Size(49, 26)
        Me.Button_close.TabIndex = 10
        Me.Button_close.TabStop = False
        Me.Button_close.UseVisualStyleBackColor = False
        '
        'P_d
        '
        Me.P_d.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_d.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_d.Location = New System.Drawing.Point(2, 274)
        Me.P_d.Name = "P_d"
        Me.P_d.Size = New System.Drawing.Size(336, 2)
        Me.P_d.TabIndex = 101
        '
        'P_u
        '
        Me.P_u.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_u.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_u.Location = New System.Drawing.Point(2, 0)
        Me.P_u.Name = "P_u"
        Me.P_u.Size = New System.Drawing.Size(336, 2)
        Me.P_u.TabIndex = 100
        '
        'P_r
        '
        Me.P_r.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_r.Dock = System.Windows.Forms.DockStyle.Right
        Me.P_r.Location = New System.Drawing.Point(338, 0)
        Me.P_r.Name = "P_r"
        Me.P_r.Size = New System.Drawing.Size(2, 276)
        Me.P_r.TabIndex = 99
        '
        'P_l
        '
        Me.P_l.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.P_l.Dock = System.Windows.Forms.DockStyle.Left
        Me.P_l.Location = New System.Drawing.Point(0, 0)
        Me.P_l.Name = "P_l"
        Me.P_l.Size = New System.Drawing.Size(2, 276)
        Me.P_l.TabIndex = 98
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.ForeColor = System.Drawing.Color.DarkGray
        Me.Label1.Location = New System.Drawing.Point(2, 261)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(156, 13)
        Me.Label1.TabIndex = 106
        Me.Label1.Text = "Auto refresh every 10 seconds"
        '
        'B_ShowHistory
        '
        Me.B_ShowHistory.AutoSize = True
        Me.B_ShowHistory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_ShowHistory.ForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.B_ShowHistory.Location = New System.Drawing.Point(293, 257)
        Me.B_ShowHistory.Name = "B_ShowHistory"
        Me.B_ShowHistory.Size = New System.Drawing.Size(41, 13)
        Me.B_ShowHistory.TabIndex = 107
        Me.B_ShowHistory.Text = "History"
        '
        'GroupBoxWithTitle1
        '
        Me.GroupBoxWithTitle1.BackColor = System.Drawing.Color.White
        Me.GroupBoxWithTitle1.Controls.Add(Me.Label2)
        Me.GroupBoxWithTitle1.Controls.Add(Me.B_Start)
        Me.GroupBoxWithTitle1.Controls.Add(Me.CBox_Html2PdfServer)
        Me.GroupBoxWithTitle1.Controls.Add(Me.ProgressBar1)
        Me.GroupBoxWithTitle1.GroupboxBorderColor = System.Drawing.Color.LightGray
        Me.GroupBoxWithTitle1.Location = New System.Drawing.Point(8, 35)
        Me.GroupBoxWithTitle1.MinimumSize = New System.Drawing.Size(136, 50)
        Me.GroupBoxWithTitle1.Name = "GroupBoxWithTitle1"
        Me.GroupBoxWithTitle1.Padding = New System.Windows.Forms.Padding(5, 28, 5, 5)
        Me.GroupBoxWithTitle1.Size = New System.Drawing.Size(326, 128)
        Me.GroupBoxWithTitle1.TabIndex = 105
        Me.GroupBoxWithTitle1.Text = "Creation Details"
        Me.GroupBoxWithTitle1.TitleboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GroupBoxWithTitle1.TitleboxBorderColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GroupBoxWithTitle1.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GroupBoxWithTitle1.TitleTextAlignment = System.Drawing.StringAlignment.Center
        Me.GroupBoxWithTitle1.TitleTextFont = New System.Drawing.Font("Tahoma", 9.0!)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(69, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 113
        Me.Label2.Text = "Server:"
        '
        'B_Start
        '
        Me.B_Start.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Start.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_Start.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.B_Start.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.B_Start.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.B_Start.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B_Start.ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.B_Start.Location = New System.Drawing.Point(121, 80)
        Me.B_Start.Name = "B_Start"
        Me.B_Start.Size = New System.Drawing.Size(91, 24)
        Me.B_Start.TabIndex = 112
        Me.B_Start.Text = "Create"
        Me.B_Start.UseVisualStyleBackColor = False
        '
        'CBox_Html2PdfServer
        '
        Me.CBox_Html2PdfServer.ArrowBackgroundColor = System.Drawing.Color.Gainsboro
        Me.CBox_Html2PdfServer.ArrowBoarderColor = System.Drawing.Color.Gainsboro
        Me.CBox_Html2PdfServer.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.CBox_Html2PdfServer.BackColor = System.Drawing.Color.Transparent
        Me.CBox_Html2PdfServer.BoarderColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.CBox_Html2PdfServer.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.CBox_Html2PdfServer.DropDownHeight = 100
        Me.CBox_Html2PdfServer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBox_Html2PdfServer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBox_Html2PdfServer.FormattingEnabled = True
        Me.CBox_Html2PdfServer.IntegralHeight = False
        Me.CBox_Html2PdfServer.ItemHoverColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.CBox_Html2PdfServer.ItemsForeColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(165, Byte), Integer))
        Me.CBox_Html2PdfServer.ItemsLineColor = System.Drawing.Color.FromArgb(CType(CType(93, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.CBox_Html2PdfServer.Location = New System.Drawing.Point(118, 41)
        Me.CBox_Html2PdfServer.Name = "CBox_Html2PdfServer"
        Me.CBox_Html2PdfServer.Size = New System.Drawing.Size(145, 23)
        Me.CBox_Html2PdfServer.TabIndex = 111
        Me.CBox_Html2PdfServer.TextForeColor = System.Drawing.Color.FromArgb(CType(CType(165, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(165, Byte), Integer))
        '
        'ProgressBar1
        '
        Me.ProgressBar1.BGColor = "#508ef5"
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar1.Location = New System.Drawing.Point(5, 119)
        Me.ProgressBar1.MaximumValue = 100
        Me.ProgressBar1.MinimumValue = 0
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(316, 4)
        Me.ProgressBar1.TabIndex = 106
        Me.ProgressBar1.Text = "GoogleMDProgressBar1"
        Me.ProgressBar1.Value = 0
        '
        'PleaseWait1
        '
        Me.PleaseWait1.BackColor = System.Drawing.Color.Transparent
        Me.PleaseWait1.CircleBoardColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.PleaseWait1.CircleSize = 1
        Me.PleaseWait1.InAction = False
        Me.PleaseWait1.Increment = 1
        Me.PleaseWait1.Location = New System.Drawing.Point(288, 28)
        Me.PleaseWait1.Name = "PleaseWait1"
        Me.PleaseWait1.NumberOfCircles = 6
        Me.PleaseWait1.SpinnerSize = 30
        Me.PleaseWait1.TabIndex = 110
        '
        'T_Output
        '
        Me.T_Output.ButtonBorderColor = System.Drawing.Color.Green
        Me.T_Output.ButtonBorderSize = 0
        Me.T_Output.FilledButtonImage = My.Resources.Resources.lowpriority_16
        Me.T_Output.UnFilledButtonImage = My.Resources.Resources.lowpriority_16
        Me.T_Output.HoverButtonImage = My.Resources.Resources.lowpriority_16
        Me.T_Output.ButtonMouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(114, Byte), Integer))
        Me.T_Output.ButtonMouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(203, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.T_Output.ButtonVisible = True
        Me.T_Output.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.T_Output.ForeColor = System.Drawing.Color.FromArgb(CType(CType(124, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.T_Output.Location = New System.Drawing.Point(8, 31)
        Me.T_Output.MaxLength = 32767
        Me.T_Output.MultiLine = False
        Me.T_Output.Name = "T_Output"
        Me.T_Output.ReadOnly = False
        Me.T_Output.Size = New System.Drawing.Size(274, 26)
        Me.T_Output.TabIndex = 106
        Me.T_Output.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.T_Output.ToolTipButton = "Download PDF file"
        Me.T_Output.ToolTipTextbox = "Status"
        Me.T_Output.UseSystemPasswordChar = False
        Me.T_Output.WaterMarkColor = System.Drawing.Color.DarkGray
        Me.T_Output.WaterMarkText = "Status..."
        '
        'GroupBoxWithTitle2
        '
        Me.GroupBoxWithTitle2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxWithTitle2.Controls.Add(Me.PleaseWait1)
        Me.GroupBoxWithTitle2.Controls.Add(Me.T_Output)
        Me.GroupBoxWithTitle2.GroupboxBorderColor = System.Drawing.Color.LightGray
        Me.GroupBoxWithTitle2.Location = New System.Drawing.Point(8, 169)
        Me.GroupBoxWithTitle2.MinimumSize = New System.Drawing.Size(136, 50)
        Me.GroupBoxWithTitle2.Name = "GroupBoxWithTitle2"
        Me.GroupBoxWithTitle2.Padding = New System.Windows.Forms.Padding(5, 28, 5, 5)
        Me.GroupBoxWithTitle2.Size = New System.Drawing.Size(326, 69)
        Me.GroupBoxWithTitle2.TabIndex = 108
        Me.GroupBoxWithTitle2.Text = "Output"
        Me.GroupBoxWithTitle2.TitleboxBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GroupBoxWithTitle2.TitleboxBorderColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GroupBoxWithTitle2.TitleForeColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(142, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.GroupBoxWithTitle2.TitleTextAlignment = System.Drawing.StringAlignment.Center
        Me.GroupBoxWithTitle2.TitleTextFont = New System.Drawing.Font("Tahoma", 9.0!)
        '
        '_html2PDF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(340, 276)
        Me.Controls.Add(Me.GroupBoxWithTitle2)
        Me.Controls.Add(Me.B_ShowHistory)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBoxWithTitle1)
        Me.Controls.Add(Me.P_TITLE)
        Me.Controls.Add(Me.P_d)
        Me.Controls.Add(Me.P_u)
        Me.Controls.Add(Me.P_r)
        Me.Controls.Add(Me.P_l)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "_html2PDF"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "_html2PDF"
        Me.P_TITLE.ResumeLayout(False)
        Me.P_TITLE.PerformLayout()
        Me.GroupBoxWithTitle1.ResumeLayout(False)
        Me.GroupBoxWithTitle1.PerformLayout()
        Me.GroupBoxWithTitle2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents L_apptitle As System.Windows.Forms.Label
    Friend WithEvents P_t As System.Windows.Forms.Panel
    Friend WithEvents P_TITLE As System.Windows.Forms.Panel
    Friend WithEvents Button_close As System.Windows.Forms.Button
    Friend WithEvents P_d As System.Windows.Forms.Panel
    Friend WithEvents P_u As System.Windows.Forms.Panel
    Friend WithEvents P_r As System.Windows.Forms.Panel
    Friend WithEvents P_l As System.Windows.Forms.Panel
    Friend WithEvents GroupBoxWithTitle1 As SocialMedia_Factory.GroupBoxWithTitle
    Friend WithEvents ProgressBar1 As SocialMedia_Factory.GoogleMDProgressBar
    Friend WithEvents L_jobID As System.Windows.Forms.Label
    Friend WithEvents T_Output As SocialMedia_Factory.TextboxButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents B_ShowHistory As System.Windows.Forms.Label
    Friend WithEvents PleaseWait1 As SocialMedia_Factory.TransparentIndicator
    Friend WithEvents CBox_Html2PdfServer As SocialMedia_Factory.ArrowComboBox
    Friend WithEvents GroupBoxWithTitle2 As SocialMedia_Factory.GroupBoxWithTitle
    Friend WithEvents B_Start As Button
    Friend WithEvents Label2 As Label
End Class
