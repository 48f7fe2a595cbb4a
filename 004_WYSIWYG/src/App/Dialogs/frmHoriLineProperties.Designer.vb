Namespace App.Dialogs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHoriLineProperties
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblSize = New System.Windows.Forms.Label()
        Me.lblWidth = New System.Windows.Forms.Label()
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.lblPixels = New System.Windows.Forms.Label()
        Me.lblAlignment = New System.Windows.Forms.Label()
        Me.lblColor = New System.Windows.Forms.Label()
        Me.chkSolidLine = New System.Windows.Forms.CheckBox()
        Me.optLeft = New System.Windows.Forms.RadioButton()
        Me.optCenter = New System.Windows.Forms.RadioButton()
        Me.optRight = New System.Windows.Forms.RadioButton()
        Me.optPercentOfWindow = New System.Windows.Forms.RadioButton()
        Me.optPixels = New System.Windows.Forms.RadioButton()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.numWidth = New ns7.ucUpDown()
        Me.clrLine = New ColorPickers.ColorPicker()
        Me.numHeight = New ns7.ucUpDown()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(41, 17)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 2)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(70, 109)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(250, 2)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(-11, 211)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(470, 2)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        '
        'lblSize
        '
        Me.lblSize.AutoSize = True
        Me.lblSize.Location = New System.Drawing.Point(8, 10)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(27, 13)
        Me.lblSize.TabIndex = 8
        Me.lblSize.Text = "Size"
        '
        'lblWidth
        '
        Me.lblWidth.AutoSize = True
        Me.lblWidth.Location = New System.Drawing.Point(24, 33)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Size = New System.Drawing.Size(38, 13)
        Me.lblWidth.TabIndex = 9
        Me.lblWidth.Text = "Width:"
        '
        'lblHeight
        '
        Me.lblHeight.AutoSize = True
        Me.lblHeight.Location = New System.Drawing.Point(24, 73)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(41, 13)
        Me.lblHeight.TabIndex = 10
        Me.lblHeight.Text = "Height:"
        '
        'lblPixels
        '
        Me.lblPixels.AutoSize = True
        Me.lblPixels.Location = New System.Drawing.Point(145, 73)
        Me.lblPixels.Name = "lblPixels"
        Me.lblPixels.Size = New System.Drawing.Size(34, 13)
        Me.lblPixels.TabIndex = 11
        Me.lblPixels.Text = "Pixels"
        '
        'lblAlignment
        '
        Me.lblAlignment.AutoSize = True
        Me.lblAlignment.Location = New System.Drawing.Point(8, 103)
        Me.lblAlignment.Name = "lblAlignment"
        Me.lblAlignment.Size = New System.Drawing.Size(53, 13)
        Me.lblAlignment.TabIndex = 12
        Me.lblAlignment.Text = "Alignment"
        '
        'lblColor
        '
        Me.lblColor.AutoSize = True
        Me.lblColor.Location = New System.Drawing.Point(8, 155)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(31, 13)
        Me.lblColor.TabIndex = 13
        Me.lblColor.Text = "Color"
        '
        'chkSolidLine
        '
        Me.chkSolidLine.AutoSize = True
        Me.chkSolidLine.Location = New System.Drawing.Point(156, 179)
        Me.chkSolidLine.Name = "chkSolidLine"
        Me.chkSolidLine.Size = New System.Drawing.Size(126, 17)
        Me.chkSolidLine.TabIndex = 16
        Me.chkSolidLine.Text = "Solid line(no shading)"
        Me.chkSolidLine.UseVisualStyleBackColor = True
        '
        'optLeft
        '
        Me.optLeft.AutoSize = True
        Me.optLeft.Location = New System.Drawing.Point(4, 4)
        Me.optLeft.Name = "optLeft"
        Me.optLeft.Size = New System.Drawing.Size(43, 17)
        Me.optLeft.TabIndex = 18
        Me.optLeft.Text = "Left"
        Me.optLeft.UseVisualStyleBackColor = True
        '
        'optCenter
        '
        Me.optCenter.AutoSize = True
        Me.optCenter.Checked = True
        Me.optCenter.Location = New System.Drawing.Point(89, 4)
        Me.optCenter.Name = "optCenter"
        Me.optCenter.Size = New System.Drawing.Size(56, 17)
        Me.optCenter.TabIndex = 19
        Me.optCenter.TabStop = True
        Me.optCenter.Text = "Center"
        Me.optCenter.UseVisualStyleBackColor = True
        '
        'optRight
        '
        Me.optRight.AutoSize = True
        Me.optRight.Location = New System.Drawing.Point(186, 4)
        Me.optRight.Name = "optRight"
        Me.optRight.Size = New System.Drawing.Size(50, 17)
        Me.optRight.TabIndex = 20
        Me.optRight.Text = "Right"
        Me.optRight.UseVisualStyleBackColor = True
        '
        'optPercentOfWindow
        '
        Me.optPercentOfWindow.AutoSize = True
        Me.optPercentOfWindow.Checked = True
        Me.optPercentOfWindow.Location = New System.Drawing.Point(167, 26)
        Me.optPercentOfWindow.Name = "optPercentOfWindow"
        Me.optPercentOfWindow.Size = New System.Drawing.Size(113, 17)
        Me.optPercentOfWindow.TabIndex = 21
        Me.optPercentOfWindow.TabStop = True
        Me.optPercentOfWindow.Text = "Percent of window"
        Me.optPercentOfWindow.UseVisualStyleBackColor = True
        '
        'optPixels
        '
        Me.optPixels.AutoSize = True
        Me.optPixels.Location = New System.Drawing.Point(167, 44)
        Me.optPixels.Name = "optPixels"
        Me.optPixels.Size = New System.Drawing.Size(52, 17)
        Me.optPixels.TabIndex = 22
        Me.optPixels.Text = "Pixels"
        Me.optPixels.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(165, 222)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.TabIndex = 23
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(245, 222)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 24
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optCenter)
        Me.Panel1.Controls.Add(Me.optLeft)
        Me.Panel1.Controls.Add(Me.optRight)
        Me.Panel1.Location = New System.Drawing.Point(21, 119)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(299, 27)
        Me.Panel1.TabIndex = 26
        '
        'numWidth
        '
        Me.numWidth.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numWidth.Location = New System.Drawing.Point(83, 28)
        Me.numWidth.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numWidth.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numWidth.Name = "numWidth"
        Me.numWidth.NumericOnly = True
        Me.numWidth.Size = New System.Drawing.Size(58, 20)
        Me.numWidth.TabIndex = 27
        Me.numWidth.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'clrLine
        '
        Me.clrLine.Color = System.Drawing.Color.White
        Me.clrLine.DefaultCaption = "Automatic"
        Me.clrLine.DefaultColor = System.Drawing.Color.Transparent
        Me.clrLine.Location = New System.Drawing.Point(24, 176)
        Me.clrLine.MoreColorsCaption = "More Colors..."
        Me.clrLine.Name = "clrLine"
        Me.clrLine.Size = New System.Drawing.Size(124, 23)
        Me.clrLine.TabIndex = 17
        '
        'numHeight
        '
        Me.numHeight.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numHeight.Location = New System.Drawing.Point(83, 68)
        Me.numHeight.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numHeight.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numHeight.Name = "numHeight"
        Me.numHeight.NumericOnly = True
        Me.numHeight.Size = New System.Drawing.Size(58, 20)
        Me.numHeight.TabIndex = 28
        Me.numHeight.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'frmHoriLineProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(329, 255)
        Me.Controls.Add(Me.lblAlignment)
        Me.Controls.Add(Me.lblSize)
        Me.Controls.Add(Me.numHeight)
        Me.Controls.Add(Me.numWidth)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.optPixels)
        Me.Controls.Add(Me.optPercentOfWindow)
        Me.Controls.Add(Me.clrLine)
        Me.Controls.Add(Me.chkSolidLine)
        Me.Controls.Add(Me.lblColor)
        Me.Controls.Add(Me.lblPixels)
        Me.Controls.Add(Me.lblHeight)
        Me.Controls.Add(Me.lblWidth)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHoriLineProperties"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Horizontal Line Properties"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents lblWidth As System.Windows.Forms.Label
    Friend WithEvents lblHeight As System.Windows.Forms.Label
    Friend WithEvents lblPixels As System.Windows.Forms.Label
    Friend WithEvents lblAlignment As System.Windows.Forms.Label
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents chkSolidLine As System.Windows.Forms.CheckBox
    Friend WithEvents clrLine As ColorPickers.ColorPicker
    Friend WithEvents optLeft As System.Windows.Forms.RadioButton
    Friend WithEvents optCenter As System.Windows.Forms.RadioButton
    Friend WithEvents optRight As System.Windows.Forms.RadioButton
    Friend WithEvents optPercentOfWindow As System.Windows.Forms.RadioButton
    Friend WithEvents optPixels As System.Windows.Forms.RadioButton
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents numWidth As ns7.ucUpDown
    Friend WithEvents numHeight As ns7.ucUpDown

End Class
End Namespace
