<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class _InsertImage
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
        Me.L_Url = New System.Windows.Forms.Label()
        Me.T_Url = New System.Windows.Forms.TextBox()
        Me.L_Text = New System.Windows.Forms.Label()
        Me.T_Text = New System.Windows.Forms.TextBox()
        Me.B_Insert = New System.Windows.Forms.Button()
        Me.B_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'L_Url
        '
        Me.L_Url.AutoSize = True
        Me.L_Url.Location = New System.Drawing.Point(12, 15)
        Me.L_Url.Name = "L_Url"
        Me.L_Url.Text = "Image address:"
        '
        'T_Url
        '
        Me.T_Url.Location = New System.Drawing.Point(100, 12)
        Me.T_Url.Name = "T_Url"
        Me.T_Url.Size = New System.Drawing.Size(280, 20)
        Me.T_Url.TabIndex = 0
        '
        'L_Text
        '
        Me.L_Text.AutoSize = True
        Me.L_Text.Location = New System.Drawing.Point(12, 44)
        Me.L_Text.Name = "L_Text"
        Me.L_Text.Text = "Alt text:"
        '
        'T_Text
        '
        Me.T_Text.Location = New System.Drawing.Point(100, 41)
        Me.T_Text.Name = "T_Text"
        Me.T_Text.Size = New System.Drawing.Size(280, 20)
        Me.T_Text.TabIndex = 1
        '
        'B_Insert
        '
        Me.B_Insert.Location = New System.Drawing.Point(224, 72)
        Me.B_Insert.Name = "B_Insert"
        Me.B_Insert.Size = New System.Drawing.Size(75, 23)
        Me.B_Insert.TabIndex = 2
        Me.B_Insert.Text = "Insert"
        '
        'B_Cancel
        '
        Me.B_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B_Cancel.Location = New System.Drawing.Point(305, 72)
        Me.B_Cancel.Name = "B_Cancel"
        Me.B_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.B_Cancel.TabIndex = 3
        Me.B_Cancel.Text = "Cancel"
        '
        '_InsertImage
        '
        Me.AcceptButton = Me.B_Insert
        Me.CancelButton = Me.B_Cancel
        Me.ClientSize = New System.Drawing.Size(392, 107)
        Me.Controls.Add(Me.L_Url)
        Me.Controls.Add(Me.T_Url)
        Me.Controls.Add(Me.L_Text)
        Me.Controls.Add(Me.T_Text)
        Me.Controls.Add(Me.B_Insert)
        Me.Controls.Add(Me.B_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "_InsertImage"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Insert Image"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents L_Url As Label
    Friend WithEvents T_Url As TextBox
    Friend WithEvents L_Text As Label
    Friend WithEvents T_Text As TextBox
    Friend WithEvents B_Insert As Button
    Friend WithEvents B_Cancel As Button
End Class
