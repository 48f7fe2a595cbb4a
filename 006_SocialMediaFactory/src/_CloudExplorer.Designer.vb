<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class _CloudExplorer
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.CH_Name = New System.Windows.Forms.ColumnHeader()
        Me.CH_Size = New System.Windows.Forms.ColumnHeader()
        Me.P_Bottom = New System.Windows.Forms.Panel()
        Me.L_Path = New System.Windows.Forms.Label()
        Me.B_Up = New System.Windows.Forms.Button()
        Me.B_OK = New System.Windows.Forms.Button()
        Me.B_Cancel = New System.Windows.Forms.Button()
        Me.P_Bottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ListView1
        '
        Me.ListView1.CheckBoxes = True
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH_Name, Me.CH_Size})
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(484, 321)
        Me.ListView1.SmallImageList = Me.ImageList1
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'CH_Name
        '
        Me.CH_Name.Text = "Name"
        Me.CH_Name.Width = 340
        '
        'CH_Size
        '
        Me.CH_Size.Text = "Size"
        Me.CH_Size.Width = 110
        '
        'P_Bottom
        '
        Me.P_Bottom.Controls.Add(Me.L_Path)
        Me.P_Bottom.Controls.Add(Me.B_Up)
        Me.P_Bottom.Controls.Add(Me.B_OK)
        Me.P_Bottom.Controls.Add(Me.B_Cancel)
        Me.P_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.P_Bottom.Location = New System.Drawing.Point(0, 321)
        Me.P_Bottom.Name = "P_Bottom"
        Me.P_Bottom.Size = New System.Drawing.Size(484, 40)
        Me.P_Bottom.TabIndex = 1
        '
        'L_Path
        '
        Me.L_Path.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Path.AutoEllipsis = True
        Me.L_Path.Location = New System.Drawing.Point(84, 12)
        Me.L_Path.Name = "L_Path"
        Me.L_Path.Size = New System.Drawing.Size(226, 18)
        Me.L_Path.TabIndex = 0
        '
        'B_Up
        '
        Me.B_Up.Location = New System.Drawing.Point(6, 7)
        Me.B_Up.Name = "B_Up"
        Me.B_Up.Size = New System.Drawing.Size(72, 26)
        Me.B_Up.TabIndex = 1
        Me.B_Up.Text = "Up"
        Me.B_Up.UseVisualStyleBackColor = True
        '
        'B_OK
        '
        Me.B_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_OK.Location = New System.Drawing.Point(316, 7)
        Me.B_OK.Name = "B_OK"
        Me.B_OK.Size = New System.Drawing.Size(80, 26)
        Me.B_OK.TabIndex = 2
        Me.B_OK.Text = "Import"
        Me.B_OK.UseVisualStyleBackColor = True
        '
        'B_Cancel
        '
        Me.B_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B_Cancel.Location = New System.Drawing.Point(402, 7)
        Me.B_Cancel.Name = "B_Cancel"
        Me.B_Cancel.Size = New System.Drawing.Size(76, 26)
        Me.B_Cancel.TabIndex = 3
        Me.B_Cancel.Text = "Cancel"
        Me.B_Cancel.UseVisualStyleBackColor = True
        '
        '_CloudExplorer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.B_Cancel
        Me.ClientSize = New System.Drawing.Size(484, 361)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.P_Bottom)
        Me.MinimizeBox = False
        Me.Name = "_CloudExplorer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cloud Explorer"
        Me.P_Bottom.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Public Sub New()
        InitializeComponent()
        ' An ImageList's ImageStream can't be read under Mono: the folder (0) and file (1) images are drawn here.
        ImageList1.Images.Add(DrawIcon(System.Drawing.Color.Goldenrod))
        ImageList1.Images.Add(DrawIcon(System.Drawing.Color.SteelBlue))
    End Sub

    Private Shared Function DrawIcon(c As System.Drawing.Color) As System.Drawing.Bitmap
        Dim bmp As New System.Drawing.Bitmap(16, 16)
        Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp), b As New System.Drawing.SolidBrush(c)
            g.FillRectangle(b, 2, 3, 12, 10)
        End Using
        Return bmp
    End Function

    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents CH_Name As System.Windows.Forms.ColumnHeader
    Friend WithEvents CH_Size As System.Windows.Forms.ColumnHeader
    Friend WithEvents P_Bottom As System.Windows.Forms.Panel
    Friend WithEvents L_Path As System.Windows.Forms.Label
    Friend WithEvents B_Up As System.Windows.Forms.Button
    Friend WithEvents B_OK As System.Windows.Forms.Button
    Friend WithEvents B_Cancel As System.Windows.Forms.Button
End Class
