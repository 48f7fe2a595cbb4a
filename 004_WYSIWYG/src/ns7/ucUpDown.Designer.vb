Namespace ns7
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucUpDown
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Me.tmrUpDown = New System.Windows.Forms.Timer(Me.components)
        Me.PicDown = New System.Windows.Forms.PictureBox()
        Me.PicUp = New System.Windows.Forms.PictureBox()
        Me.txtValue = New System.Windows.Forms.TextBox()
        CType(Me.PicDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicUp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tmrUpDown
        '
        Me.tmrUpDown.Interval = 150
        '
        'PicDown
        '
        Me.PicDown.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.PicDown.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicDown.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PicDown.Location = New System.Drawing.Point(107, 16)
        Me.PicDown.Name = "PicDown"
        Me.PicDown.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PicDown.Size = New System.Drawing.Size(16, 10)
        Me.PicDown.TabIndex = 33
        Me.PicDown.TabStop = False
        '
        'PicUp
        '
        Me.PicUp.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.PicUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicUp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PicUp.Location = New System.Drawing.Point(107, 4)
        Me.PicUp.Name = "PicUp"
        Me.PicUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PicUp.Size = New System.Drawing.Size(16, 10)
        Me.PicUp.TabIndex = 32
        Me.PicUp.TabStop = False
        '
        'txtValue
        '
        Me.txtValue.Location = New System.Drawing.Point(3, 3)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(100, 21)
        Me.txtValue.TabIndex = 34
        '
        'ucUpDown
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtValue)
        Me.Controls.Add(Me.PicDown)
        Me.Controls.Add(Me.PicUp)
        Me.DoubleBuffered = True
        Me.Name = "ucUpDown"
        Me.Size = New System.Drawing.Size(141, 30)
        CType(Me.PicDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicUp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tmrUpDown As System.Windows.Forms.Timer
    Friend WithEvents PicDown As System.Windows.Forms.PictureBox
    Friend WithEvents PicUp As System.Windows.Forms.PictureBox
    Friend WithEvents txtValue As System.Windows.Forms.TextBox

End Class
End Namespace
