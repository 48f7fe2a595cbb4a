Namespace App.CellProperties
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCellProperties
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
        Me.lblDarkBorder = New System.Windows.Forms.Label
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.tabBackground = New System.Windows.Forms.TabPage
        Me.chkUseBackgroundPicture = New System.Windows.Forms.CheckBox
        Me.lblBackgroundColor = New System.Windows.Forms.Label
        Me.clrBackground = New ColorPickers.ColorPicker
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.tabBorders = New System.Windows.Forms.TabPage
        Me.clrDarkBorder = New ColorPickers.ColorPicker
        Me.clrLightBorder = New ColorPickers.ColorPicker
        Me.clrBorderColor = New ColorPickers.ColorPicker
        Me.lblLightBorder = New System.Windows.Forms.Label
        Me.lblColor = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabLayout = New System.Windows.Forms.TabPage
        Me.chkNoWrap = New System.Windows.Forms.CheckBox
        Me.cboVerticalAlignment = New System.Windows.Forms.ComboBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.optWidthInPixels = New System.Windows.Forms.RadioButton
        Me.optWidthInPercent = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.optHeightInPixels = New System.Windows.Forms.RadioButton
        Me.optHeightInPercent = New System.Windows.Forms.RadioButton
        Me.txtWidth = New System.Windows.Forms.TextBox
        Me.chkSpecifyHeight = New System.Windows.Forms.CheckBox
        Me.chkSpecifyWidth = New System.Windows.Forms.CheckBox
        Me.cboHorizontalAlignment = New System.Windows.Forms.ComboBox
        Me.txtHeight = New System.Windows.Forms.TextBox
        Me.lblVerticalAlignment = New System.Windows.Forms.Label
        Me.lblHorizontalAlignment = New System.Windows.Forms.Label
        Me.tabBackground.SuspendLayout()
        Me.tabBorders.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabLayout.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDarkBorder
        '
        Me.lblDarkBorder.AutoSize = True
        Me.lblDarkBorder.Location = New System.Drawing.Point(242, 54)
        Me.lblDarkBorder.Name = "lblDarkBorder"
        Me.lblDarkBorder.Size = New System.Drawing.Size(66, 13)
        Me.lblDarkBorder.TabIndex = 12
        Me.lblDarkBorder.Text = "Dark border:"
        '
        'btnBrowse
        '
        Me.btnBrowse.Enabled = False
        Me.btnBrowse.Location = New System.Drawing.Point(386, 80)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 25)
        Me.btnBrowse.TabIndex = 31
        Me.btnBrowse.Text = "Browse..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'txtFileName
        '
        Me.txtFileName.Enabled = False
        Me.txtFileName.Location = New System.Drawing.Point(19, 81)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(361, 20)
        Me.txtFileName.TabIndex = 30
        '
        'tabBackground
        '
        Me.tabBackground.Controls.Add(Me.btnBrowse)
        Me.tabBackground.Controls.Add(Me.txtFileName)
        Me.tabBackground.Controls.Add(Me.chkUseBackgroundPicture)
        Me.tabBackground.Controls.Add(Me.lblBackgroundColor)
        Me.tabBackground.Controls.Add(Me.clrBackground)
        Me.tabBackground.Location = New System.Drawing.Point(4, 22)
        Me.tabBackground.Name = "tabBackground"
        Me.tabBackground.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBackground.Size = New System.Drawing.Size(480, 208)
        Me.tabBackground.TabIndex = 2
        Me.tabBackground.Text = "Background"
        Me.tabBackground.UseVisualStyleBackColor = True
        '
        'chkUseBackgroundPicture
        '
        Me.chkUseBackgroundPicture.AutoSize = True
        Me.chkUseBackgroundPicture.Location = New System.Drawing.Point(19, 57)
        Me.chkUseBackgroundPicture.Name = "chkUseBackgroundPicture"
        Me.chkUseBackgroundPicture.Size = New System.Drawing.Size(140, 17)
        Me.chkUseBackgroundPicture.TabIndex = 28
        Me.chkUseBackgroundPicture.Text = "Use background picture"
        Me.chkUseBackgroundPicture.UseVisualStyleBackColor = True
        '
        'lblBackgroundColor
        '
        Me.lblBackgroundColor.AutoSize = True
        Me.lblBackgroundColor.Location = New System.Drawing.Point(17, 22)
        Me.lblBackgroundColor.Name = "lblBackgroundColor"
        Me.lblBackgroundColor.Size = New System.Drawing.Size(34, 13)
        Me.lblBackgroundColor.TabIndex = 7
        Me.lblBackgroundColor.Text = "Color:"
        '
        'clrBackground
        '
        Me.clrBackground.Color = System.Drawing.Color.White
        Me.clrBackground.DefaultCaption = "Automatic"
        Me.clrBackground.DefaultColor = System.Drawing.Color.Transparent
        Me.clrBackground.Location = New System.Drawing.Point(72, 17)
        Me.clrBackground.MoreColorsCaption = "More Colors..."
        Me.clrBackground.Name = "clrBackground"
        Me.clrBackground.Size = New System.Drawing.Size(116, 23)
        Me.clrBackground.TabIndex = 29
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(417, 249)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(332, 249)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'tabBorders
        '
        Me.tabBorders.Controls.Add(Me.clrDarkBorder)
        Me.tabBorders.Controls.Add(Me.clrLightBorder)
        Me.tabBorders.Controls.Add(Me.clrBorderColor)
        Me.tabBorders.Controls.Add(Me.lblDarkBorder)
        Me.tabBorders.Controls.Add(Me.lblLightBorder)
        Me.tabBorders.Controls.Add(Me.lblColor)
        Me.tabBorders.Location = New System.Drawing.Point(4, 22)
        Me.tabBorders.Name = "tabBorders"
        Me.tabBorders.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBorders.Size = New System.Drawing.Size(480, 208)
        Me.tabBorders.TabIndex = 1
        Me.tabBorders.Text = "Borders"
        Me.tabBorders.UseVisualStyleBackColor = True
        '
        'clrDarkBorder
        '
        Me.clrDarkBorder.Color = System.Drawing.Color.White
        Me.clrDarkBorder.DefaultCaption = "Automatic"
        Me.clrDarkBorder.DefaultColor = System.Drawing.Color.Transparent
        Me.clrDarkBorder.Location = New System.Drawing.Point(332, 50)
        Me.clrDarkBorder.MoreColorsCaption = "More Colors..."
        Me.clrDarkBorder.Name = "clrDarkBorder"
        Me.clrDarkBorder.Size = New System.Drawing.Size(116, 23)
        Me.clrDarkBorder.TabIndex = 17
        '
        'clrLightBorder
        '
        Me.clrLightBorder.Color = System.Drawing.Color.White
        Me.clrLightBorder.DefaultCaption = "Automatic"
        Me.clrLightBorder.DefaultColor = System.Drawing.Color.Transparent
        Me.clrLightBorder.Location = New System.Drawing.Point(332, 17)
        Me.clrLightBorder.MoreColorsCaption = "More Colors..."
        Me.clrLightBorder.Name = "clrLightBorder"
        Me.clrLightBorder.Size = New System.Drawing.Size(116, 23)
        Me.clrLightBorder.TabIndex = 16
        '
        'clrBorderColor
        '
        Me.clrBorderColor.Color = System.Drawing.Color.White
        Me.clrBorderColor.DefaultCaption = "Automatic"
        Me.clrBorderColor.DefaultColor = System.Drawing.Color.Transparent
        Me.clrBorderColor.Location = New System.Drawing.Point(72, 17)
        Me.clrBorderColor.MoreColorsCaption = "More Colors..."
        Me.clrBorderColor.Name = "clrBorderColor"
        Me.clrBorderColor.Size = New System.Drawing.Size(116, 23)
        Me.clrBorderColor.TabIndex = 13
        '
        'lblLightBorder
        '
        Me.lblLightBorder.AutoSize = True
        Me.lblLightBorder.Location = New System.Drawing.Point(242, 22)
        Me.lblLightBorder.Name = "lblLightBorder"
        Me.lblLightBorder.Size = New System.Drawing.Size(66, 13)
        Me.lblLightBorder.TabIndex = 11
        Me.lblLightBorder.Text = "Light border:"
        '
        'lblColor
        '
        Me.lblColor.AutoSize = True
        Me.lblColor.Location = New System.Drawing.Point(17, 22)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(34, 13)
        Me.lblColor.TabIndex = 10
        Me.lblColor.Text = "Color:"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabLayout)
        Me.TabControl1.Controls.Add(Me.tabBorders)
        Me.TabControl1.Controls.Add(Me.tabBackground)
        Me.TabControl1.Location = New System.Drawing.Point(6, 7)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(488, 234)
        Me.TabControl1.TabIndex = 5
        '
        'tabLayout
        '
        Me.tabLayout.Controls.Add(Me.chkNoWrap)
        Me.tabLayout.Controls.Add(Me.cboVerticalAlignment)
        Me.tabLayout.Controls.Add(Me.Panel2)
        Me.tabLayout.Controls.Add(Me.Panel1)
        Me.tabLayout.Controls.Add(Me.txtWidth)
        Me.tabLayout.Controls.Add(Me.chkSpecifyHeight)
        Me.tabLayout.Controls.Add(Me.chkSpecifyWidth)
        Me.tabLayout.Controls.Add(Me.cboHorizontalAlignment)
        Me.tabLayout.Controls.Add(Me.txtHeight)
        Me.tabLayout.Controls.Add(Me.lblVerticalAlignment)
        Me.tabLayout.Controls.Add(Me.lblHorizontalAlignment)
        Me.tabLayout.Location = New System.Drawing.Point(4, 22)
        Me.tabLayout.Name = "tabLayout"
        Me.tabLayout.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLayout.Size = New System.Drawing.Size(480, 208)
        Me.tabLayout.TabIndex = 0
        Me.tabLayout.Text = "Layout"
        Me.tabLayout.UseVisualStyleBackColor = True
        '
        'chkNoWrap
        '
        Me.chkNoWrap.AutoSize = True
        Me.chkNoWrap.Location = New System.Drawing.Point(11, 98)
        Me.chkNoWrap.Name = "chkNoWrap"
        Me.chkNoWrap.Size = New System.Drawing.Size(66, 17)
        Me.chkNoWrap.TabIndex = 43
        Me.chkNoWrap.Text = "No wrap"
        Me.chkNoWrap.UseVisualStyleBackColor = True
        '
        'cboVerticalAlignment
        '
        Me.cboVerticalAlignment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVerticalAlignment.FormattingEnabled = True
        Me.cboVerticalAlignment.Location = New System.Drawing.Point(142, 49)
        Me.cboVerticalAlignment.Name = "cboVerticalAlignment"
        Me.cboVerticalAlignment.Size = New System.Drawing.Size(136, 21)
        Me.cboVerticalAlignment.TabIndex = 42
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.optWidthInPixels)
        Me.Panel2.Controls.Add(Me.optWidthInPercent)
        Me.Panel2.Location = New System.Drawing.Point(380, 37)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(94, 47)
        Me.Panel2.TabIndex = 41
        '
        'optWidthInPixels
        '
        Me.optWidthInPixels.AutoSize = True
        Me.optWidthInPixels.Checked = True
        Me.optWidthInPixels.Enabled = False
        Me.optWidthInPixels.Location = New System.Drawing.Point(3, 3)
        Me.optWidthInPixels.Name = "optWidthInPixels"
        Me.optWidthInPixels.Size = New System.Drawing.Size(63, 17)
        Me.optWidthInPixels.TabIndex = 34
        Me.optWidthInPixels.TabStop = True
        Me.optWidthInPixels.Text = "In pixels"
        Me.optWidthInPixels.UseVisualStyleBackColor = True
        '
        'optWidthInPercent
        '
        Me.optWidthInPercent.AutoSize = True
        Me.optWidthInPercent.Enabled = False
        Me.optWidthInPercent.Location = New System.Drawing.Point(3, 22)
        Me.optWidthInPercent.Name = "optWidthInPercent"
        Me.optWidthInPercent.Size = New System.Drawing.Size(73, 17)
        Me.optWidthInPercent.TabIndex = 35
        Me.optWidthInPercent.Text = "In percent"
        Me.optWidthInPercent.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optHeightInPixels)
        Me.Panel1.Controls.Add(Me.optHeightInPercent)
        Me.Panel1.Location = New System.Drawing.Point(380, 102)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(94, 47)
        Me.Panel1.TabIndex = 40
        '
        'optHeightInPixels
        '
        Me.optHeightInPixels.AutoSize = True
        Me.optHeightInPixels.Checked = True
        Me.optHeightInPixels.Enabled = False
        Me.optHeightInPixels.Location = New System.Drawing.Point(3, 3)
        Me.optHeightInPixels.Name = "optHeightInPixels"
        Me.optHeightInPixels.Size = New System.Drawing.Size(63, 17)
        Me.optHeightInPixels.TabIndex = 34
        Me.optHeightInPixels.TabStop = True
        Me.optHeightInPixels.Text = "In pixels"
        Me.optHeightInPixels.UseVisualStyleBackColor = True
        '
        'optHeightInPercent
        '
        Me.optHeightInPercent.AutoSize = True
        Me.optHeightInPercent.Enabled = False
        Me.optHeightInPercent.Location = New System.Drawing.Point(3, 22)
        Me.optHeightInPercent.Name = "optHeightInPercent"
        Me.optHeightInPercent.Size = New System.Drawing.Size(73, 17)
        Me.optHeightInPercent.TabIndex = 35
        Me.optHeightInPercent.Text = "In percent"
        Me.optHeightInPercent.UseVisualStyleBackColor = True
        '
        'txtWidth
        '
        Me.txtWidth.Enabled = False
        Me.txtWidth.Location = New System.Drawing.Point(306, 41)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(67, 20)
        Me.txtWidth.TabIndex = 31
        '
        'chkSpecifyHeight
        '
        Me.chkSpecifyHeight.AutoSize = True
        Me.chkSpecifyHeight.Location = New System.Drawing.Point(289, 85)
        Me.chkSpecifyHeight.Name = "chkSpecifyHeight"
        Me.chkSpecifyHeight.Size = New System.Drawing.Size(96, 17)
        Me.chkSpecifyHeight.TabIndex = 30
        Me.chkSpecifyHeight.Text = "Specify height:"
        Me.chkSpecifyHeight.UseVisualStyleBackColor = True
        '
        'chkSpecifyWidth
        '
        Me.chkSpecifyWidth.AutoSize = True
        Me.chkSpecifyWidth.Location = New System.Drawing.Point(289, 20)
        Me.chkSpecifyWidth.Name = "chkSpecifyWidth"
        Me.chkSpecifyWidth.Size = New System.Drawing.Size(92, 17)
        Me.chkSpecifyWidth.TabIndex = 29
        Me.chkSpecifyWidth.Text = "Specify width:"
        Me.chkSpecifyWidth.UseVisualStyleBackColor = True
        '
        'cboHorizontalAlignment
        '
        Me.cboHorizontalAlignment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHorizontalAlignment.FormattingEnabled = True
        Me.cboHorizontalAlignment.Location = New System.Drawing.Point(142, 18)
        Me.cboHorizontalAlignment.Name = "cboHorizontalAlignment"
        Me.cboHorizontalAlignment.Size = New System.Drawing.Size(136, 21)
        Me.cboHorizontalAlignment.TabIndex = 28
        '
        'txtHeight
        '
        Me.txtHeight.Enabled = False
        Me.txtHeight.Location = New System.Drawing.Point(306, 106)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(67, 20)
        Me.txtHeight.TabIndex = 5
        '
        'lblVerticalAlignment
        '
        Me.lblVerticalAlignment.AutoSize = True
        Me.lblVerticalAlignment.Location = New System.Drawing.Point(9, 53)
        Me.lblVerticalAlignment.Name = "lblVerticalAlignment"
        Me.lblVerticalAlignment.Size = New System.Drawing.Size(93, 13)
        Me.lblVerticalAlignment.TabIndex = 3
        Me.lblVerticalAlignment.Text = "Vertical alignment:"
        '
        'lblHorizontalAlignment
        '
        Me.lblHorizontalAlignment.AutoSize = True
        Me.lblHorizontalAlignment.Location = New System.Drawing.Point(9, 22)
        Me.lblHorizontalAlignment.Name = "lblHorizontalAlignment"
        Me.lblHorizontalAlignment.Size = New System.Drawing.Size(105, 13)
        Me.lblHorizontalAlignment.TabIndex = 0
        Me.lblHorizontalAlignment.Text = "Horizontal alignment:"
        '
        'frmCellProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(500, 284)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCellProperties"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cell Properties"
        Me.tabBackground.ResumeLayout(False)
        Me.tabBackground.PerformLayout()
        Me.tabBorders.ResumeLayout(False)
        Me.tabBorders.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tabLayout.ResumeLayout(False)
        Me.tabLayout.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblDarkBorder As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents tabBackground As System.Windows.Forms.TabPage
    Friend WithEvents chkUseBackgroundPicture As System.Windows.Forms.CheckBox
    Friend WithEvents lblBackgroundColor As System.Windows.Forms.Label
    Friend WithEvents clrBackground As ColorPickers.ColorPicker
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents tabBorders As System.Windows.Forms.TabPage
    Friend WithEvents clrDarkBorder As ColorPickers.ColorPicker
    Friend WithEvents clrLightBorder As ColorPickers.ColorPicker
    Friend WithEvents clrBorderColor As ColorPickers.ColorPicker
    Friend WithEvents lblLightBorder As System.Windows.Forms.Label
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabLayout As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents optWidthInPixels As System.Windows.Forms.RadioButton
    Friend WithEvents optWidthInPercent As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents optHeightInPixels As System.Windows.Forms.RadioButton
    Friend WithEvents optHeightInPercent As System.Windows.Forms.RadioButton
    Friend WithEvents txtWidth As System.Windows.Forms.TextBox
    Friend WithEvents chkSpecifyHeight As System.Windows.Forms.CheckBox
    Friend WithEvents chkSpecifyWidth As System.Windows.Forms.CheckBox
    Friend WithEvents cboHorizontalAlignment As System.Windows.Forms.ComboBox
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents lblVerticalAlignment As System.Windows.Forms.Label
    Friend WithEvents lblHorizontalAlignment As System.Windows.Forms.Label
    Friend WithEvents chkNoWrap As System.Windows.Forms.CheckBox
    Friend WithEvents cboVerticalAlignment As System.Windows.Forms.ComboBox
End Class
End Namespace
