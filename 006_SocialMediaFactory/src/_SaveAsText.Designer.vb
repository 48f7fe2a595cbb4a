<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class _SaveAsText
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
        Me.L_Server = New System.Windows.Forms.Label()
        Me.CB_TextServers = New System.Windows.Forms.ComboBox()
        Me.T_Text = New System.Windows.Forms.TextBox()
        Me.B_Upload = New System.Windows.Forms.Button()
        Me.T_Link = New System.Windows.Forms.TextBox()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.B_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'L_Server
        '
        Me.L_Server.AutoSize = True
        Me.L_Server.Location = New System.Drawing.Point(12, 15)
        Me.L_Server.Name = "L_Server"
        Me.L_Server.Text = "Paste bin:"
        '
        'CB_TextServers
        '
        Me.CB_TextServers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_TextServers.Location = New System.Drawing.Point(80, 12)
        Me.CB_TextServers.Name = "CB_TextServers"
        Me.CB_TextServers.Size = New System.Drawing.Size(180, 21)
        Me.CB_TextServers.TabIndex = 0
        '
        'T_Text
        '
        Me.T_Text.Location = New System.Drawing.Point(12, 42)
        Me.T_Text.Multiline = True
        Me.T_Text.Name = "T_Text"
        Me.T_Text.ReadOnly = True
        Me.T_Text.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.T_Text.Size = New System.Drawing.Size(460, 220)
        Me.T_Text.TabIndex = 1
        Me.T_Text.WordWrap = False
        '
        'B_Upload
        '
        Me.B_Upload.Location = New System.Drawing.Point(12, 270)
        Me.B_Upload.Name = "B_Upload"
        Me.B_Upload.Size = New System.Drawing.Size(75, 23)
        Me.B_Upload.TabIndex = 2
        Me.B_Upload.Text = "Upload"
        '
        'T_Link
        '
        Me.T_Link.Location = New System.Drawing.Point(93, 272)
        Me.T_Link.Name = "T_Link"
        Me.T_Link.ReadOnly = True
        Me.T_Link.Size = New System.Drawing.Size(298, 20)
        Me.T_Link.TabIndex = 3
        '
        'B_Close
        '
        Me.B_Close.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.B_Close.Location = New System.Drawing.Point(397, 270)
        Me.B_Close.Name = "B_Close"
        Me.B_Close.Size = New System.Drawing.Size(75, 23)
        Me.B_Close.TabIndex = 4
        Me.B_Close.Text = "Close"
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Location = New System.Drawing.Point(12, 300)
        Me.StatusLabel.Name = "StatusLabel"
        '
        '_SaveAsText
        '
        Me.CancelButton = Me.B_Close
        Me.ClientSize = New System.Drawing.Size(484, 322)
        Me.Controls.Add(Me.L_Server)
        Me.Controls.Add(Me.CB_TextServers)
        Me.Controls.Add(Me.T_Text)
        Me.Controls.Add(Me.B_Upload)
        Me.Controls.Add(Me.T_Link)
        Me.Controls.Add(Me.B_Close)
        Me.Controls.Add(Me.StatusLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "_SaveAsText"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Save As Text"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents L_Server As Label
    Friend WithEvents CB_TextServers As ComboBox
    Friend WithEvents T_Text As TextBox
    Friend WithEvents B_Upload As Button
    Friend WithEvents T_Link As TextBox
    Friend WithEvents B_Close As Button
    Friend WithEvents StatusLabel As Label
End Class
