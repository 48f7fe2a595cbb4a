<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class _html2imag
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
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.P_Bottom = New System.Windows.Forms.Panel()
        Me.B_Save = New System.Windows.Forms.Button()
        Me.B_Cancel = New System.Windows.Forms.Button()
        Me.P_Bottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        '
        'P_Bottom
        '
        Me.P_Bottom.Controls.Add(Me.B_Save)
        Me.P_Bottom.Controls.Add(Me.B_Cancel)
        Me.P_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_Bottom.Name = "P_Bottom"
        Me.P_Bottom.Size = New System.Drawing.Size(800, 30)
        '
        'B_Save
        '
        Me.B_Save.Dock = System.Windows.Forms.DockStyle.Right
        Me.B_Save.Name = "B_Save"
        Me.B_Save.Size = New System.Drawing.Size(90, 30)
        Me.B_Save.TabIndex = 0
        Me.B_Save.Text = "Save as JPG"
        '
        'B_Cancel
        '
        Me.B_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B_Cancel.Dock = System.Windows.Forms.DockStyle.Right
        Me.B_Cancel.Name = "B_Cancel"
        Me.B_Cancel.Size = New System.Drawing.Size(75, 30)
        Me.B_Cancel.TabIndex = 1
        Me.B_Cancel.Text = "Cancel"
        '
        '_html2imag
        '
        Me.CancelButton = Me.B_Cancel
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.P_Bottom)
        Me.Name = "_html2imag"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "HTML To Image"
        Me.P_Bottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents WebBrowser1 As WebBrowser
    Friend WithEvents P_Bottom As Panel
    Friend WithEvents B_Save As Button
    Friend WithEvents B_Cancel As Button
End Class
