<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class _CloudExportFilter
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.L_CloudTitle = New System.Windows.Forms.Label()
        Me.L_Cloud = New System.Windows.Forms.Label()
        Me.L_FileName = New System.Windows.Forms.Label()
        Me.T_FileName = New System.Windows.Forms.TextBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.B_Export = New System.Windows.Forms.Button()
        Me.B_Cancel = New System.Windows.Forms.Button()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'L_CloudTitle
        '
        Me.L_CloudTitle.AutoSize = True
        Me.L_CloudTitle.Location = New System.Drawing.Point(12, 12)
        Me.L_CloudTitle.Name = "L_CloudTitle"
        Me.L_CloudTitle.Text = "Cloud:"
        '
        'L_Cloud
        '
        Me.L_Cloud.AutoSize = True
        Me.L_Cloud.Location = New System.Drawing.Point(80, 12)
        Me.L_Cloud.Name = "L_Cloud"
        '
        'L_FileName
        '
        Me.L_FileName.AutoSize = True
        Me.L_FileName.Location = New System.Drawing.Point(12, 40)
        Me.L_FileName.Name = "L_FileName"
        Me.L_FileName.Text = "File name:"
        '
        'T_FileName
        '
        Me.T_FileName.Location = New System.Drawing.Point(80, 37)
        Me.T_FileName.Name = "T_FileName"
        Me.T_FileName.Size = New System.Drawing.Size(300, 20)
        Me.T_FileName.TabIndex = 0
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 66)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(368, 12)
        '
        'B_Export
        '
        Me.B_Export.Location = New System.Drawing.Point(224, 86)
        Me.B_Export.Name = "B_Export"
        Me.B_Export.Size = New System.Drawing.Size(75, 23)
        Me.B_Export.TabIndex = 1
        Me.B_Export.Text = "Export"
        '
        'B_Cancel
        '
        Me.B_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B_Cancel.Location = New System.Drawing.Point(305, 86)
        Me.B_Cancel.Name = "B_Cancel"
        Me.B_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.B_Cancel.TabIndex = 2
        Me.B_Cancel.Text = "Cancel"
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Location = New System.Drawing.Point(12, 91)
        Me.StatusLabel.Name = "StatusLabel"
        '
        '_CloudExportFilter
        '
        Me.AcceptButton = Me.B_Export
        Me.CancelButton = Me.B_Cancel
        Me.ClientSize = New System.Drawing.Size(392, 118)
        Me.Controls.Add(Me.L_CloudTitle)
        Me.Controls.Add(Me.L_Cloud)
        Me.Controls.Add(Me.L_FileName)
        Me.Controls.Add(Me.T_FileName)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.B_Export)
        Me.Controls.Add(Me.B_Cancel)
        Me.Controls.Add(Me.StatusLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "_CloudExportFilter"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Export To Cloud"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents L_CloudTitle As Label
    Friend WithEvents L_Cloud As Label
    Friend WithEvents L_FileName As Label
    Friend WithEvents T_FileName As TextBox
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents B_Export As Button
    Friend WithEvents B_Cancel As Button
    Friend WithEvents StatusLabel As Label
End Class
