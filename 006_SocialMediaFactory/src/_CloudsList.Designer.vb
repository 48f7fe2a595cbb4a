<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class _CloudsList
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.P_D = New System.Windows.Forms.Panel()
        Me.P_L = New System.Windows.Forms.Panel()
        Me.P_R = New System.Windows.Forms.Panel()
        Me.P_U = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(1, 1)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(313, 330)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'P_D
        '
        Me.P_D.BackColor = System.Drawing.Color.Orange
        Me.P_D.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_D.Location = New System.Drawing.Point(0, 331)
        Me.P_D.Name = "P_D"
        Me.P_D.Size = New System.Drawing.Size(315, 1)
        Me.P_D.TabIndex = 116
        '
        'P_L
        '
        Me.P_L.BackColor = System.Drawing.Color.Orange
        Me.P_L.Dock = System.Windows.Forms.DockStyle.Left
        Me.P_L.Location = New System.Drawing.Point(0, 0)
        Me.P_L.Name = "P_L"
        Me.P_L.Size = New System.Drawing.Size(1, 331)
        Me.P_L.TabIndex = 117
        '
        'P_R
        '
        Me.P_R.BackColor = System.Drawing.Color.Orange
        Me.P_R.Dock = System.Windows.Forms.DockStyle.Right
        Me.P_R.Location = New System.Drawing.Point(314, 0)
        Me.P_R.Name = "P_R"
        Me.P_R.Size = New System.Drawing.Size(1, 331)
        Me.P_R.TabIndex = 118
        '
        'P_U
        '
        Me.P_U.BackColor = System.Drawing.Color.Orange
        Me.P_U.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_U.Location = New System.Drawing.Point(1, 0)
        Me.P_U.Name = "P_U"
        Me.P_U.Size = New System.Drawing.Size(313, 1)
        Me.P_U.TabIndex = 119
        '
        '_CloudsList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.P_U)
        Me.Controls.Add(Me.P_R)
        Me.Controls.Add(Me.P_L)
        Me.Controls.Add(Me.P_D)
        Me.Name = "_CloudsList"
        Me.Size = New System.Drawing.Size(315, 332)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents P_D As Panel
    Friend WithEvents P_L As Panel
    Friend WithEvents P_R As Panel
    Friend WithEvents P_U As Panel
End Class
