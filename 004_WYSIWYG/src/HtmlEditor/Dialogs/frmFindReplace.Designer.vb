Namespace HtmlEditor.Dialogs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFindReplace
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFindReplace))
        Me.tabOptions = New System.Windows.Forms.TabControl
        Me.tabFind = New System.Windows.Forms.TabPage
        Me.lblOptions1 = New System.Windows.Forms.GroupBox
        Me.chkFindWholeWord = New System.Windows.Forms.CheckBox
        Me.chkFindMatchCase = New System.Windows.Forms.CheckBox
        Me.lblDirection1 = New System.Windows.Forms.GroupBox
        Me.optFindDown = New System.Windows.Forms.RadioButton
        Me.optFindUp = New System.Windows.Forms.RadioButton
        Me.txtFindText = New System.Windows.Forms.TextBox
        Me.lblFindWhat1 = New System.Windows.Forms.Label
        Me.tabReplace = New System.Windows.Forms.TabPage
        Me.lblOptions2 = New System.Windows.Forms.GroupBox
        Me.chkReplaceWholeWord = New System.Windows.Forms.CheckBox
        Me.chkReplaceMatchCase = New System.Windows.Forms.CheckBox
        Me.lblDirection2 = New System.Windows.Forms.GroupBox
        Me.optReplaceDown = New System.Windows.Forms.RadioButton
        Me.optReplaceUp = New System.Windows.Forms.RadioButton
        Me.txtFindWhat = New System.Windows.Forms.TextBox
        Me.lblReplaceWith = New System.Windows.Forms.Label
        Me.lblFindWhat2 = New System.Windows.Forms.Label
        Me.txtReplaceWith = New System.Windows.Forms.TextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnFindNext = New System.Windows.Forms.Button
        Me.btnReplaceAll = New System.Windows.Forms.Button
        Me.btnReplace = New System.Windows.Forms.Button
        Me.tabOptions.SuspendLayout()
        Me.tabFind.SuspendLayout()
        Me.lblOptions1.SuspendLayout()
        Me.lblDirection1.SuspendLayout()
        Me.tabReplace.SuspendLayout()
        Me.lblOptions2.SuspendLayout()
        Me.lblDirection2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabOptions
        '
        Me.tabOptions.Controls.Add(Me.tabFind)
        Me.tabOptions.Controls.Add(Me.tabReplace)
        Me.tabOptions.Location = New System.Drawing.Point(2, 3)
        Me.tabOptions.Name = "tabOptions"
        Me.tabOptions.SelectedIndex = 0
        Me.tabOptions.Size = New System.Drawing.Size(522, 200)
        Me.tabOptions.TabIndex = 0
        '
        'tabFind
        '
        Me.tabFind.Controls.Add(Me.lblOptions1)
        Me.tabFind.Controls.Add(Me.lblDirection1)
        Me.tabFind.Controls.Add(Me.txtFindText)
        Me.tabFind.Controls.Add(Me.lblFindWhat1)
        Me.tabFind.Location = New System.Drawing.Point(4, 22)
        Me.tabFind.Name = "tabFind"
        Me.tabFind.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFind.Size = New System.Drawing.Size(514, 174)
        Me.tabFind.TabIndex = 0
        Me.tabFind.Text = "Find"
        Me.tabFind.UseVisualStyleBackColor = True
        '
        'lblOptions1
        '
        Me.lblOptions1.Controls.Add(Me.chkFindWholeWord)
        Me.lblOptions1.Controls.Add(Me.chkFindMatchCase)
        Me.lblOptions1.Location = New System.Drawing.Point(180, 88)
        Me.lblOptions1.Name = "lblOptions1"
        Me.lblOptions1.Size = New System.Drawing.Size(322, 73)
        Me.lblOptions1.TabIndex = 12
        Me.lblOptions1.TabStop = False
        Me.lblOptions1.Text = "Options"
        '
        'chkFindWholeWord
        '
        Me.chkFindWholeWord.AutoSize = True
        Me.chkFindWholeWord.Location = New System.Drawing.Point(13, 46)
        Me.chkFindWholeWord.Name = "chkFindWholeWord"
        Me.chkFindWholeWord.Size = New System.Drawing.Size(125, 17)
        Me.chkFindWholeWord.TabIndex = 4
        Me.chkFindWholeWord.Text = "Find whole word only"
        Me.chkFindWholeWord.UseVisualStyleBackColor = True
        '
        'chkFindMatchCase
        '
        Me.chkFindMatchCase.AutoSize = True
        Me.chkFindMatchCase.Location = New System.Drawing.Point(13, 22)
        Me.chkFindMatchCase.Name = "chkFindMatchCase"
        Me.chkFindMatchCase.Size = New System.Drawing.Size(82, 17)
        Me.chkFindMatchCase.TabIndex = 3
        Me.chkFindMatchCase.Text = "Match case"
        Me.chkFindMatchCase.UseVisualStyleBackColor = True
        '
        'lblDirection1
        '
        Me.lblDirection1.Controls.Add(Me.optFindDown)
        Me.lblDirection1.Controls.Add(Me.optFindUp)
        Me.lblDirection1.Location = New System.Drawing.Point(10, 88)
        Me.lblDirection1.Name = "lblDirection1"
        Me.lblDirection1.Size = New System.Drawing.Size(159, 73)
        Me.lblDirection1.TabIndex = 11
        Me.lblDirection1.TabStop = False
        Me.lblDirection1.Text = "Direction"
        '
        'optFindDown
        '
        Me.optFindDown.AutoSize = True
        Me.optFindDown.Checked = True
        Me.optFindDown.Location = New System.Drawing.Point(12, 46)
        Me.optFindDown.Name = "optFindDown"
        Me.optFindDown.Size = New System.Drawing.Size(53, 17)
        Me.optFindDown.TabIndex = 2
        Me.optFindDown.TabStop = True
        Me.optFindDown.Text = "Down"
        Me.optFindDown.UseVisualStyleBackColor = True
        '
        'optFindUp
        '
        Me.optFindUp.AutoSize = True
        Me.optFindUp.Location = New System.Drawing.Point(12, 22)
        Me.optFindUp.Name = "optFindUp"
        Me.optFindUp.Size = New System.Drawing.Size(39, 17)
        Me.optFindUp.TabIndex = 1
        Me.optFindUp.Text = "Up"
        Me.optFindUp.UseVisualStyleBackColor = True
        '
        'txtFindText
        '
        Me.txtFindText.Location = New System.Drawing.Point(10, 29)
        Me.txtFindText.Multiline = True
        Me.txtFindText.Name = "txtFindText"
        Me.txtFindText.Size = New System.Drawing.Size(492, 48)
        Me.txtFindText.TabIndex = 0
        '
        'lblFindWhat1
        '
        Me.lblFindWhat1.AutoSize = True
        Me.lblFindWhat1.Font = New System.Drawing.Font("SimSun", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblFindWhat1.Location = New System.Drawing.Point(8, 11)
        Me.lblFindWhat1.Name = "lblFindWhat1"
        Me.lblFindWhat1.Size = New System.Drawing.Size(65, 12)
        Me.lblFindWhat1.TabIndex = 8
        Me.lblFindWhat1.Text = "Find what:"
        '
        'tabReplace
        '
        Me.tabReplace.Controls.Add(Me.lblOptions2)
        Me.tabReplace.Controls.Add(Me.lblDirection2)
        Me.tabReplace.Controls.Add(Me.txtFindWhat)
        Me.tabReplace.Controls.Add(Me.lblReplaceWith)
        Me.tabReplace.Controls.Add(Me.lblFindWhat2)
        Me.tabReplace.Controls.Add(Me.txtReplaceWith)
        Me.tabReplace.Location = New System.Drawing.Point(4, 22)
        Me.tabReplace.Name = "tabReplace"
        Me.tabReplace.Padding = New System.Windows.Forms.Padding(3)
        Me.tabReplace.Size = New System.Drawing.Size(514, 174)
        Me.tabReplace.TabIndex = 1
        Me.tabReplace.Text = "Replace"
        Me.tabReplace.UseVisualStyleBackColor = True
        '
        'lblOptions2
        '
        Me.lblOptions2.Controls.Add(Me.chkReplaceWholeWord)
        Me.lblOptions2.Controls.Add(Me.chkReplaceMatchCase)
        Me.lblOptions2.Location = New System.Drawing.Point(180, 88)
        Me.lblOptions2.Name = "lblOptions2"
        Me.lblOptions2.Size = New System.Drawing.Size(322, 73)
        Me.lblOptions2.TabIndex = 6
        Me.lblOptions2.TabStop = False
        Me.lblOptions2.Text = "Options"
        '
        'chkReplaceWholeWord
        '
        Me.chkReplaceWholeWord.AutoSize = True
        Me.chkReplaceWholeWord.Location = New System.Drawing.Point(13, 46)
        Me.chkReplaceWholeWord.Name = "chkReplaceWholeWord"
        Me.chkReplaceWholeWord.Size = New System.Drawing.Size(125, 17)
        Me.chkReplaceWholeWord.TabIndex = 10
        Me.chkReplaceWholeWord.Text = "Find whole word only"
        Me.chkReplaceWholeWord.UseVisualStyleBackColor = True
        '
        'chkReplaceMatchCase
        '
        Me.chkReplaceMatchCase.AutoSize = True
        Me.chkReplaceMatchCase.Location = New System.Drawing.Point(13, 22)
        Me.chkReplaceMatchCase.Name = "chkReplaceMatchCase"
        Me.chkReplaceMatchCase.Size = New System.Drawing.Size(82, 17)
        Me.chkReplaceMatchCase.TabIndex = 9
        Me.chkReplaceMatchCase.Text = "Match case"
        Me.chkReplaceMatchCase.UseVisualStyleBackColor = True
        '
        'lblDirection2
        '
        Me.lblDirection2.Controls.Add(Me.optReplaceDown)
        Me.lblDirection2.Controls.Add(Me.optReplaceUp)
        Me.lblDirection2.Location = New System.Drawing.Point(10, 88)
        Me.lblDirection2.Name = "lblDirection2"
        Me.lblDirection2.Size = New System.Drawing.Size(159, 73)
        Me.lblDirection2.TabIndex = 4
        Me.lblDirection2.TabStop = False
        Me.lblDirection2.Text = "Direction"
        '
        'optReplaceDown
        '
        Me.optReplaceDown.AutoSize = True
        Me.optReplaceDown.Checked = True
        Me.optReplaceDown.Location = New System.Drawing.Point(12, 46)
        Me.optReplaceDown.Name = "optReplaceDown"
        Me.optReplaceDown.Size = New System.Drawing.Size(53, 17)
        Me.optReplaceDown.TabIndex = 8
        Me.optReplaceDown.TabStop = True
        Me.optReplaceDown.Text = "Down"
        Me.optReplaceDown.UseVisualStyleBackColor = True
        '
        'optReplaceUp
        '
        Me.optReplaceUp.AutoSize = True
        Me.optReplaceUp.Location = New System.Drawing.Point(12, 22)
        Me.optReplaceUp.Name = "optReplaceUp"
        Me.optReplaceUp.Size = New System.Drawing.Size(39, 17)
        Me.optReplaceUp.TabIndex = 7
        Me.optReplaceUp.Text = "Up"
        Me.optReplaceUp.UseVisualStyleBackColor = True
        '
        'txtFindWhat
        '
        Me.txtFindWhat.Location = New System.Drawing.Point(10, 29)
        Me.txtFindWhat.Multiline = True
        Me.txtFindWhat.Name = "txtFindWhat"
        Me.txtFindWhat.Size = New System.Drawing.Size(239, 48)
        Me.txtFindWhat.TabIndex = 5
        '
        'lblReplaceWith
        '
        Me.lblReplaceWith.AutoSize = True
        Me.lblReplaceWith.Font = New System.Drawing.Font("SimSun", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblReplaceWith.Location = New System.Drawing.Point(261, 11)
        Me.lblReplaceWith.Name = "lblReplaceWith"
        Me.lblReplaceWith.Size = New System.Drawing.Size(83, 12)
        Me.lblReplaceWith.TabIndex = 2
        Me.lblReplaceWith.Text = "Replace with:"
        '
        'lblFindWhat2
        '
        Me.lblFindWhat2.AutoSize = True
        Me.lblFindWhat2.Font = New System.Drawing.Font("SimSun", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblFindWhat2.Location = New System.Drawing.Point(8, 11)
        Me.lblFindWhat2.Name = "lblFindWhat2"
        Me.lblFindWhat2.Size = New System.Drawing.Size(65, 12)
        Me.lblFindWhat2.TabIndex = 1
        Me.lblFindWhat2.Text = "Find what:"
        '
        'txtReplaceWith
        '
        Me.txtReplaceWith.Location = New System.Drawing.Point(263, 29)
        Me.txtReplaceWith.Multiline = True
        Me.txtReplaceWith.Name = "txtReplaceWith"
        Me.txtReplaceWith.Size = New System.Drawing.Size(239, 48)
        Me.txtReplaceWith.TabIndex = 6
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(434, 213)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(83, 25)
        Me.btnClose.TabIndex = 12
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnFindNext
        '
        Me.btnFindNext.Enabled = False
        Me.btnFindNext.Location = New System.Drawing.Point(343, 213)
        Me.btnFindNext.Name = "btnFindNext"
        Me.btnFindNext.Size = New System.Drawing.Size(83, 25)
        Me.btnFindNext.TabIndex = 2
        Me.btnFindNext.Text = "Find Next"
        Me.btnFindNext.UseVisualStyleBackColor = True
        '
        'btnReplaceAll
        '
        Me.btnReplaceAll.Enabled = False
        Me.btnReplaceAll.Location = New System.Drawing.Point(161, 213)
        Me.btnReplaceAll.Name = "btnReplaceAll"
        Me.btnReplaceAll.Size = New System.Drawing.Size(83, 25)
        Me.btnReplaceAll.TabIndex = 11
        Me.btnReplaceAll.Text = "Replace All"
        Me.btnReplaceAll.UseVisualStyleBackColor = True
        '
        'btnReplace
        '
        Me.btnReplace.Enabled = False
        Me.btnReplace.Location = New System.Drawing.Point(252, 213)
        Me.btnReplace.Name = "btnReplace"
        Me.btnReplace.Size = New System.Drawing.Size(83, 25)
        Me.btnReplace.TabIndex = 13
        Me.btnReplace.Text = "Replace"
        Me.btnReplace.UseVisualStyleBackColor = True
        '
        'frmFindReplace
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(526, 249)
        Me.Controls.Add(Me.btnReplace)
        Me.Controls.Add(Me.btnReplaceAll)
        Me.Controls.Add(Me.btnFindNext)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.tabOptions)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFindReplace"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Find and Replace"
        Me.tabOptions.ResumeLayout(False)
        Me.tabFind.ResumeLayout(False)
        Me.tabFind.PerformLayout()
        Me.lblOptions1.ResumeLayout(False)
        Me.lblOptions1.PerformLayout()
        Me.lblDirection1.ResumeLayout(False)
        Me.lblDirection1.PerformLayout()
        Me.tabReplace.ResumeLayout(False)
        Me.tabReplace.PerformLayout()
        Me.lblOptions2.ResumeLayout(False)
        Me.lblOptions2.PerformLayout()
        Me.lblDirection2.ResumeLayout(False)
        Me.lblDirection2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabOptions As System.Windows.Forms.TabControl
    Friend WithEvents tabFind As System.Windows.Forms.TabPage
    Friend WithEvents tabReplace As System.Windows.Forms.TabPage
    Friend WithEvents txtReplaceWith As System.Windows.Forms.TextBox
    Friend WithEvents lblFindWhat2 As System.Windows.Forms.Label
    Friend WithEvents lblReplaceWith As System.Windows.Forms.Label
    Friend WithEvents txtFindWhat As System.Windows.Forms.TextBox
    Friend WithEvents lblOptions2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkReplaceMatchCase As System.Windows.Forms.CheckBox
    Friend WithEvents lblDirection2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents chkReplaceWholeWord As System.Windows.Forms.CheckBox
    Friend WithEvents optReplaceDown As System.Windows.Forms.RadioButton
    Friend WithEvents optReplaceUp As System.Windows.Forms.RadioButton
    Friend WithEvents btnFindNext As System.Windows.Forms.Button
    Friend WithEvents btnReplaceAll As System.Windows.Forms.Button
    Friend WithEvents lblOptions1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkFindWholeWord As System.Windows.Forms.CheckBox
    Friend WithEvents chkFindMatchCase As System.Windows.Forms.CheckBox
    Friend WithEvents lblDirection1 As System.Windows.Forms.GroupBox
    Friend WithEvents optFindDown As System.Windows.Forms.RadioButton
    Friend WithEvents optFindUp As System.Windows.Forms.RadioButton
    Friend WithEvents txtFindText As System.Windows.Forms.TextBox
    Friend WithEvents lblFindWhat1 As System.Windows.Forms.Label
    Friend WithEvents btnReplace As System.Windows.Forms.Button
End Class
End Namespace
