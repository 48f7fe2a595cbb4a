Namespace ColorPickers
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ColorPicker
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
        Me.picColorView = New System.Windows.Forms.PictureBox()
        Me.dlgColorPicker = New System.Windows.Forms.ColorDialog()
        CType(Me.picColorView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picColorView
        '
        Me.picColorView.BackColor = System.Drawing.SystemColors.Control
        Me.picColorView.InitialImage = Nothing
        Me.picColorView.Location = New System.Drawing.Point(18, 26)
        Me.picColorView.Name = "picColorView"
        Me.picColorView.Size = New System.Drawing.Size(107, 99)
        Me.picColorView.TabIndex = 0
        Me.picColorView.TabStop = False
        Me.picColorView.Visible = False
        '
        'ColorPicker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.picColorView)
        Me.DoubleBuffered = True
        Me.Name = "ColorPicker"
        CType(Me.picColorView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picColorView As System.Windows.Forms.PictureBox
    Friend WithEvents dlgColorPicker As System.Windows.Forms.ColorDialog

End Class
End Namespace
