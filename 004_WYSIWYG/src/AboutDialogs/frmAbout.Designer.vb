Namespace AboutDialogs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.Line1 = New System.Windows.Forms.Label()
        Me.lblHomePageTitle = New System.Windows.Forms.Label()
        Me.lblHomePage = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblBuyNow = New System.Windows.Forms.Label()
        Me.lblRegister = New System.Windows.Forms.Label()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.lblEmailTitle = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblLicense = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(-16, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(560, 70)
        Me.PictureBox1.TabIndex = 29
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(37, 74)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(34, 34)
        Me.PictureBox2.TabIndex = 28
        Me.PictureBox2.TabStop = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(355, 272)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(85, 25)
        Me.cmdOK.TabIndex = 23
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Line1.Location = New System.Drawing.Point(33, 242)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(456, 1)
        Me.Line1.TabIndex = 27
        '
        'lblHomePageTitle
        '
        Me.lblHomePageTitle.AutoSize = True
        Me.lblHomePageTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblHomePageTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHomePageTitle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHomePageTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHomePageTitle.Location = New System.Drawing.Point(107, 126)
        Me.lblHomePageTitle.Name = "lblHomePageTitle"
        Me.lblHomePageTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHomePageTitle.Size = New System.Drawing.Size(74, 16)
        Me.lblHomePageTitle.TabIndex = 25
        Me.lblHomePageTitle.Text = "HomePage:"
        '
        'lblHomePage
        '
        Me.lblHomePage.AutoSize = True
        Me.lblHomePage.BackColor = System.Drawing.Color.Transparent
        Me.lblHomePage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHomePage.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHomePage.ForeColor = System.Drawing.Color.Blue
        Me.lblHomePage.Location = New System.Drawing.Point(180, 126)
        Me.lblHomePage.Name = "lblHomePage"
        Me.lblHomePage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHomePage.Size = New System.Drawing.Size(166, 16)
        Me.lblHomePage.TabIndex = 24
        Me.lblHomePage.Text = "http://www.htmleditor.example"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(31, 245)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(189, 16)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Copyright 2009-2018, Example Software."
        '
        'lblBuyNow
        '
        Me.lblBuyNow.AutoSize = True
        Me.lblBuyNow.BackColor = System.Drawing.Color.Transparent
        Me.lblBuyNow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBuyNow.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyNow.ForeColor = System.Drawing.Color.Blue
        Me.lblBuyNow.Location = New System.Drawing.Point(191, 216)
        Me.lblBuyNow.Name = "lblBuyNow"
        Me.lblBuyNow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBuyNow.Size = New System.Drawing.Size(61, 16)
        Me.lblBuyNow.TabIndex = 21
        Me.lblBuyNow.Text = "buy Now!"
        '
        'lblRegister
        '
        Me.lblRegister.AutoSize = True
        Me.lblRegister.BackColor = System.Drawing.Color.Transparent
        Me.lblRegister.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRegister.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegister.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRegister.Location = New System.Drawing.Point(107, 216)
        Me.lblRegister.Name = "lblRegister"
        Me.lblRegister.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRegister.Size = New System.Drawing.Size(85, 16)
        Me.lblRegister.TabIndex = 20
        Me.lblRegister.Text = "Unregistered,"
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblEmail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEmail.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.ForeColor = System.Drawing.Color.Blue
        Me.lblEmail.Location = New System.Drawing.Point(151, 150)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEmail.Size = New System.Drawing.Size(138, 16)
        Me.lblEmail.TabIndex = 19
        Me.lblEmail.Text = "support@htmleditor.example"
        '
        'lblEmailTitle
        '
        Me.lblEmailTitle.AutoSize = True
        Me.lblEmailTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblEmailTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEmailTitle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmailTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEmailTitle.Location = New System.Drawing.Point(107, 150)
        Me.lblEmailTitle.Name = "lblEmailTitle"
        Me.lblEmailTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEmailTitle.Size = New System.Drawing.Size(44, 16)
        Me.lblEmailTitle.TabIndex = 18
        Me.lblEmailTitle.Text = "Email:"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVersion.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVersion.Location = New System.Drawing.Point(107, 101)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVersion.Size = New System.Drawing.Size(121, 16)
        Me.lblVersion.TabIndex = 17
        Me.lblVersion.Text = "Version: 2.13.11.27"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(105, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(244, 19)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "TelnerexHtmlEditor Control for .NET"
        '
        'lblLicense
        '
        Me.lblLicense.AutoSize = True
        Me.lblLicense.BackColor = System.Drawing.Color.Transparent
        Me.lblLicense.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLicense.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicense.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLicense.Location = New System.Drawing.Point(107, 196)
        Me.lblLicense.Name = "lblLicense"
        Me.lblLicense.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLicense.Size = New System.Drawing.Size(162, 16)
        Me.lblLicense.TabIndex = 30
        Me.lblLicense.Text = "This product is licensed to:"
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(451, 307)
        Me.Controls.Add(Me.lblLicense)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.lblHomePageTitle)
        Me.Controls.Add(Me.lblHomePage)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblBuyNow)
        Me.Controls.Add(Me.lblRegister)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.lblEmailTitle)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents lblHomePageTitle As System.Windows.Forms.Label
    Public WithEvents lblHomePage As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents lblBuyNow As System.Windows.Forms.Label
    Public WithEvents lblRegister As System.Windows.Forms.Label
    Public WithEvents lblEmail As System.Windows.Forms.Label
    Public WithEvents lblEmailTitle As System.Windows.Forms.Label
    Public WithEvents lblVersion As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblLicense As System.Windows.Forms.Label
End Class
End Namespace
