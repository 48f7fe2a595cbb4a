<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class _CreateWebpage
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
        Me.L_PageName = New System.Windows.Forms.Label()
        Me.T_PageName = New System.Windows.Forms.TextBox()
        Me.B_Create = New System.Windows.Forms.Button()
        Me.L_Link = New System.Windows.Forms.Label()
        Me.T_Link = New System.Windows.Forms.TextBox()
        Me.L_Pass = New System.Windows.Forms.Label()
        Me.T_Pass = New System.Windows.Forms.TextBox()
        Me.B_Close = New System.Windows.Forms.Button()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'L_PageName
        '
        Me.L_PageName.AutoSize = True
        Me.L_PageName.Location = New System.Drawing.Point(12, 15)
        Me.L_PageName.Name = "L_PageName"
        Me.L_PageName.Text = "Page name:"
        '
        'T_PageName
        '
        Me.T_PageName.Location = New System.Drawing.Point(90, 12)
        Me.T_PageName.Name = "T_PageName"
        Me.T_PageName.Size = New System.Drawing.Size(209, 20)
        Me.T_PageName.TabIndex = 0
        '
        'B_Create
        '
        Me.B_Create.Location = New System.Drawing.Point(305, 10)
        Me.B_Create.Name = "B_Create"
        Me.B_Create.Size = New System.Drawing.Size(75, 23)
        Me.B_Create.TabIndex = 1
        Me.B_Create.Text = "Create"
        '
        'L_Link
        '
        Me.L_Link.AutoSize = True
        Me.L_Link.Location = New System.Drawing.Point(12, 44)
        Me.L_Link.Name = "L_Link"
        Me.L_Link.Text = "Address:"
        '
        'T_Link
        '
        Me.T_Link.Location = New System.Drawing.Point(90, 41)
        Me.T_Link.Name = "T_Link"
        Me.T_Link.ReadOnly = True
        Me.T_Link.Size = New System.Drawing.Size(290, 20)
        Me.T_Link.TabIndex = 2
        '
        'L_Pass
        '
        Me.L_Pass.AutoSize = True
        Me.L_Pass.Location = New System.Drawing.Point(12, 70)
        Me.L_Pass.Name = "L_Pass"
        Me.L_Pass.Text = "Password:"
        '
        'T_Pass
        '
        Me.T_Pass.Location = New System.Drawing.Point(90, 67)
        Me.T_Pass.Name = "T_Pass"
        Me.T_Pass.ReadOnly = True
        Me.T_Pass.Size = New System.Drawing.Size(290, 20)
        Me.T_Pass.TabIndex = 3
        '
        'B_Close
        '
        Me.B_Close.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.B_Close.Location = New System.Drawing.Point(305, 95)
        Me.B_Close.Name = "B_Close"
        Me.B_Close.Size = New System.Drawing.Size(75, 23)
        Me.B_Close.TabIndex = 4
        Me.B_Close.Text = "Close"
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Location = New System.Drawing.Point(12, 100)
        Me.StatusLabel.Name = "StatusLabel"
        '
        '_CreateWebpage
        '
        Me.CancelButton = Me.B_Close
        Me.ClientSize = New System.Drawing.Size(392, 130)
        Me.Controls.Add(Me.L_PageName)
        Me.Controls.Add(Me.T_PageName)
        Me.Controls.Add(Me.B_Create)
        Me.Controls.Add(Me.L_Link)
        Me.Controls.Add(Me.T_Link)
        Me.Controls.Add(Me.L_Pass)
        Me.Controls.Add(Me.T_Pass)
        Me.Controls.Add(Me.B_Close)
        Me.Controls.Add(Me.StatusLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "_CreateWebpage"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Create Webpage"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents L_PageName As Label
    Friend WithEvents T_PageName As TextBox
    Friend WithEvents B_Create As Button
    Friend WithEvents L_Link As Label
    Friend WithEvents T_Link As TextBox
    Friend WithEvents L_Pass As Label
    Friend WithEvents T_Pass As TextBox
    Friend WithEvents B_Close As Button
    Friend WithEvents StatusLabel As Label
End Class
