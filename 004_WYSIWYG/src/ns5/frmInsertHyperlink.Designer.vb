Namespace ns5
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInsertHyperlink
    Inherits System.Windows.Forms.Form
    Private components As System.ComponentModel.IContainer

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.txtURL = New System.Windows.Forms.TextBox()
        Me.txtTargetSetting = New System.Windows.Forms.TextBox()
        Me.lblTargetFrame = New System.Windows.Forms.Label()
        Me.lblScreenTip = New System.Windows.Forms.Label()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.lblTargetSetting = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        Me.txtScreenTip = New System.Windows.Forms.TextBox()
        Me.lblURL = New System.Windows.Forms.Label()
        Me.cboTargetFrame = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.SuspendLayout()
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(490, 47)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 25)
        Me.btnBrowse.TabIndex = 2
        Me.btnBrowse.Text = "&Browse..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(410, 170)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(491, 170)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'txtURL
        '
        Me.txtURL.Location = New System.Drawing.Point(118, 49)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(367, 20)
        Me.txtURL.TabIndex = 1
        '
        'txtTargetSetting
        '
        Me.txtTargetSetting.Location = New System.Drawing.Point(389, 117)
        Me.txtTargetSetting.Name = "txtTargetSetting"
        Me.txtTargetSetting.Size = New System.Drawing.Size(96, 20)
        Me.txtTargetSetting.TabIndex = 5
        '
        'lblTargetFrame
        '
        Me.lblTargetFrame.AutoSize = True
        Me.lblTargetFrame.Location = New System.Drawing.Point(12, 121)
        Me.lblTargetFrame.Name = "lblTargetFrame"
        Me.lblTargetFrame.Size = New System.Drawing.Size(73, 13)
        Me.lblTargetFrame.TabIndex = 12
        Me.lblTargetFrame.Text = "Target Frame:"
        '
        'lblScreenTip
        '
        Me.lblScreenTip.AutoSize = True
        Me.lblScreenTip.Location = New System.Drawing.Point(12, 87)
        Me.lblScreenTip.Name = "lblScreenTip"
        Me.lblScreenTip.Size = New System.Drawing.Size(59, 13)
        Me.lblScreenTip.TabIndex = 11
        Me.lblScreenTip.Text = "ScreenTip:"
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.FormattingEnabled = True
        Me.cboType.Items.AddRange(New Object() {"other", "file:", "ftp:", "http:", "https:", "mailto:"})
        Me.cboType.Location = New System.Drawing.Point(118, 15)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(146, 21)
        Me.cboType.TabIndex = 0
        '
        'lblTargetSetting
        '
        Me.lblTargetSetting.AutoSize = True
        Me.lblTargetSetting.Location = New System.Drawing.Point(286, 121)
        Me.lblTargetSetting.Name = "lblTargetSetting"
        Me.lblTargetSetting.Size = New System.Drawing.Size(77, 13)
        Me.lblTargetSetting.TabIndex = 11
        Me.lblTargetSetting.Text = "Target Setting:"
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Location = New System.Drawing.Point(12, 19)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(34, 13)
        Me.lblType.TabIndex = 0
        Me.lblType.Text = "Type:"
        '
        'txtScreenTip
        '
        Me.txtScreenTip.Location = New System.Drawing.Point(118, 83)
        Me.txtScreenTip.Name = "txtScreenTip"
        Me.txtScreenTip.Size = New System.Drawing.Size(367, 20)
        Me.txtScreenTip.TabIndex = 3
        '
        'lblURL
        '
        Me.lblURL.AutoSize = True
        Me.lblURL.Location = New System.Drawing.Point(12, 53)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Size = New System.Drawing.Size(32, 13)
        Me.lblURL.TabIndex = 10
        Me.lblURL.Text = "URL:"
        '
        'cboTargetFrame
        '
        Me.cboTargetFrame.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTargetFrame.FormattingEnabled = True
        Me.cboTargetFrame.Location = New System.Drawing.Point(118, 117)
        Me.cboTargetFrame.Name = "cboTargetFrame"
        Me.cboTargetFrame.Size = New System.Drawing.Size(146, 21)
        Me.cboTargetFrame.TabIndex = 4
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(-18, 155)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(700, 2)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        '
        'frmInsertHyperlink
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(580, 207)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.cboTargetFrame)
        Me.Controls.Add(Me.txtTargetSetting)
        Me.Controls.Add(Me.lblTargetSetting)
        Me.Controls.Add(Me.lblTargetFrame)
        Me.Controls.Add(Me.lblURL)
        Me.Controls.Add(Me.lblScreenTip)
        Me.Controls.Add(Me.txtScreenTip)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.txtURL)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnBrowse)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInsertHyperlink"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hyperlink"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents txtTargetSetting As System.Windows.Forms.TextBox
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lblTargetFrame As System.Windows.Forms.Label
    Friend WithEvents lblScreenTip As System.Windows.Forms.Label
    Friend WithEvents lblTargetSetting As System.Windows.Forms.Label
    Friend WithEvents txtScreenTip As System.Windows.Forms.TextBox
    Friend WithEvents lblURL As System.Windows.Forms.Label
    Friend WithEvents cboTargetFrame As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
End Class
End Namespace
