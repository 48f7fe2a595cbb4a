Namespace ns5
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParagraphProperties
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
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabIndentsAndSpacing = New System.Windows.Forms.TabPage()
        Me.lblSpacing = New System.Windows.Forms.Label()
        Me.lblIndentation = New System.Windows.Forms.Label()
        Me.numTextIndent = New ns7.ucUpDown()
        Me.numWordSpacing = New ns7.ucUpDown()
        Me.numMarginBottom = New ns7.ucUpDown()
        Me.numMarginTop = New ns7.ucUpDown()
        Me.numMarginRight = New ns7.ucUpDown()
        Me.numMarginLeft = New ns7.ucUpDown()
        Me.cboLineSpacing = New System.Windows.Forms.ComboBox()
        Me.lblLineSpacing = New System.Windows.Forms.Label()
        Me.lblWord = New System.Windows.Forms.Label()
        Me.lblAfter = New System.Windows.Forms.Label()
        Me.lblBefore = New System.Windows.Forms.Label()
        Me.lblIndentFirstLine = New System.Windows.Forms.Label()
        Me.lblAfterText = New System.Windows.Forms.Label()
        Me.lblBeforeText = New System.Windows.Forms.Label()
        Me.lblAlignment = New System.Windows.Forms.Label()
        Me.cboAlignment = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TabControl1.SuspendLayout()
        Me.tabIndentsAndSpacing.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(377, 282)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(293, 282)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabIndentsAndSpacing)
        Me.TabControl1.Location = New System.Drawing.Point(6, 7)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(455, 265)
        Me.TabControl1.TabIndex = 3
        '
        'tabIndentsAndSpacing
        '
        Me.tabIndentsAndSpacing.Controls.Add(Me.lblSpacing)
        Me.tabIndentsAndSpacing.Controls.Add(Me.lblIndentation)
        Me.tabIndentsAndSpacing.Controls.Add(Me.numTextIndent)
        Me.tabIndentsAndSpacing.Controls.Add(Me.numWordSpacing)
        Me.tabIndentsAndSpacing.Controls.Add(Me.numMarginBottom)
        Me.tabIndentsAndSpacing.Controls.Add(Me.numMarginTop)
        Me.tabIndentsAndSpacing.Controls.Add(Me.numMarginRight)
        Me.tabIndentsAndSpacing.Controls.Add(Me.numMarginLeft)
        Me.tabIndentsAndSpacing.Controls.Add(Me.cboLineSpacing)
        Me.tabIndentsAndSpacing.Controls.Add(Me.lblLineSpacing)
        Me.tabIndentsAndSpacing.Controls.Add(Me.lblWord)
        Me.tabIndentsAndSpacing.Controls.Add(Me.lblAfter)
        Me.tabIndentsAndSpacing.Controls.Add(Me.lblBefore)
        Me.tabIndentsAndSpacing.Controls.Add(Me.lblIndentFirstLine)
        Me.tabIndentsAndSpacing.Controls.Add(Me.lblAfterText)
        Me.tabIndentsAndSpacing.Controls.Add(Me.lblBeforeText)
        Me.tabIndentsAndSpacing.Controls.Add(Me.lblAlignment)
        Me.tabIndentsAndSpacing.Controls.Add(Me.cboAlignment)
        Me.tabIndentsAndSpacing.Controls.Add(Me.GroupBox1)
        Me.tabIndentsAndSpacing.Controls.Add(Me.GroupBox2)
        Me.tabIndentsAndSpacing.Location = New System.Drawing.Point(4, 22)
        Me.tabIndentsAndSpacing.Name = "tabIndentsAndSpacing"
        Me.tabIndentsAndSpacing.Padding = New System.Windows.Forms.Padding(3)
        Me.tabIndentsAndSpacing.Size = New System.Drawing.Size(447, 239)
        Me.tabIndentsAndSpacing.TabIndex = 1
        Me.tabIndentsAndSpacing.Text = "Indents and Spacing"
        Me.tabIndentsAndSpacing.UseVisualStyleBackColor = True
        '
        'lblSpacing
        '
        Me.lblSpacing.AutoSize = True
        Me.lblSpacing.Location = New System.Drawing.Point(14, 121)
        Me.lblSpacing.Name = "lblSpacing"
        Me.lblSpacing.Size = New System.Drawing.Size(46, 13)
        Me.lblSpacing.TabIndex = 5
        Me.lblSpacing.Text = "Spacing"
        '
        'lblIndentation
        '
        Me.lblIndentation.AutoSize = True
        Me.lblIndentation.Location = New System.Drawing.Point(14, 43)
        Me.lblIndentation.Name = "lblIndentation"
        Me.lblIndentation.Size = New System.Drawing.Size(60, 13)
        Me.lblIndentation.TabIndex = 2
        Me.lblIndentation.Text = "Indentation"
        '
        'numTextIndent
        '
        Me.numTextIndent.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numTextIndent.Location = New System.Drawing.Point(284, 82)
        Me.numTextIndent.Maximum = New Decimal(New Integer() {16383, 0, 0, 0})
        Me.numTextIndent.Minimum = New Decimal(New Integer() {16384, 0, 0, -2147483648})
        Me.numTextIndent.Name = "numTextIndent"
        Me.numTextIndent.NumericOnly = False
        Me.numTextIndent.Size = New System.Drawing.Size(121, 20)
        Me.numTextIndent.TabIndex = 48
        Me.numTextIndent.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'numWordSpacing
        '
        Me.numWordSpacing.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numWordSpacing.Location = New System.Drawing.Point(126, 197)
        Me.numWordSpacing.Maximum = New Decimal(New Integer() {16383, 0, 0, 0})
        Me.numWordSpacing.Minimum = New Decimal(New Integer() {16384, 0, 0, -2147483648})
        Me.numWordSpacing.Name = "numWordSpacing"
        Me.numWordSpacing.NumericOnly = False
        Me.numWordSpacing.Size = New System.Drawing.Size(121, 20)
        Me.numWordSpacing.TabIndex = 51
        Me.numWordSpacing.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'numMarginBottom
        '
        Me.numMarginBottom.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numMarginBottom.Location = New System.Drawing.Point(126, 168)
        Me.numMarginBottom.Maximum = New Decimal(New Integer() {16383, 0, 0, 0})
        Me.numMarginBottom.Minimum = New Decimal(New Integer() {16384, 0, 0, -2147483648})
        Me.numMarginBottom.Name = "numMarginBottom"
        Me.numMarginBottom.NumericOnly = False
        Me.numMarginBottom.Size = New System.Drawing.Size(121, 20)
        Me.numMarginBottom.TabIndex = 50
        Me.numMarginBottom.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'numMarginTop
        '
        Me.numMarginTop.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numMarginTop.Location = New System.Drawing.Point(126, 141)
        Me.numMarginTop.Maximum = New Decimal(New Integer() {16383, 0, 0, 0})
        Me.numMarginTop.Minimum = New Decimal(New Integer() {16384, 0, 0, -2147483648})
        Me.numMarginTop.Name = "numMarginTop"
        Me.numMarginTop.NumericOnly = False
        Me.numMarginTop.Size = New System.Drawing.Size(121, 20)
        Me.numMarginTop.TabIndex = 49
        Me.numMarginTop.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'numMarginRight
        '
        Me.numMarginRight.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numMarginRight.Location = New System.Drawing.Point(126, 91)
        Me.numMarginRight.Maximum = New Decimal(New Integer() {16383, 0, 0, 0})
        Me.numMarginRight.Minimum = New Decimal(New Integer() {16384, 0, 0, -2147483648})
        Me.numMarginRight.Name = "numMarginRight"
        Me.numMarginRight.NumericOnly = False
        Me.numMarginRight.Size = New System.Drawing.Size(121, 20)
        Me.numMarginRight.TabIndex = 48
        Me.numMarginRight.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'numMarginLeft
        '
        Me.numMarginLeft.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numMarginLeft.Location = New System.Drawing.Point(126, 63)
        Me.numMarginLeft.Maximum = New Decimal(New Integer() {16383, 0, 0, 0})
        Me.numMarginLeft.Minimum = New Decimal(New Integer() {16384, 0, 0, -2147483648})
        Me.numMarginLeft.Name = "numMarginLeft"
        Me.numMarginLeft.NumericOnly = False
        Me.numMarginLeft.Size = New System.Drawing.Size(121, 20)
        Me.numMarginLeft.TabIndex = 47
        Me.numMarginLeft.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'cboLineSpacing
        '
        Me.cboLineSpacing.FormattingEnabled = True
        Me.cboLineSpacing.Location = New System.Drawing.Point(284, 159)
        Me.cboLineSpacing.Name = "cboLineSpacing"
        Me.cboLineSpacing.Size = New System.Drawing.Size(121, 21)
        Me.cboLineSpacing.TabIndex = 41
        '
        'lblLineSpacing
        '
        Me.lblLineSpacing.AutoSize = True
        Me.lblLineSpacing.Location = New System.Drawing.Point(284, 141)
        Me.lblLineSpacing.Name = "lblLineSpacing"
        Me.lblLineSpacing.Size = New System.Drawing.Size(70, 13)
        Me.lblLineSpacing.TabIndex = 40
        Me.lblLineSpacing.Text = "Line spacing:"
        '
        'lblWord
        '
        Me.lblWord.AutoSize = True
        Me.lblWord.Location = New System.Drawing.Point(27, 202)
        Me.lblWord.Name = "lblWord"
        Me.lblWord.Size = New System.Drawing.Size(36, 13)
        Me.lblWord.TabIndex = 39
        Me.lblWord.Text = "Word:"
        '
        'lblAfter
        '
        Me.lblAfter.AutoSize = True
        Me.lblAfter.Location = New System.Drawing.Point(27, 173)
        Me.lblAfter.Name = "lblAfter"
        Me.lblAfter.Size = New System.Drawing.Size(32, 13)
        Me.lblAfter.TabIndex = 38
        Me.lblAfter.Text = "After:"
        '
        'lblBefore
        '
        Me.lblBefore.AutoSize = True
        Me.lblBefore.Location = New System.Drawing.Point(27, 145)
        Me.lblBefore.Name = "lblBefore"
        Me.lblBefore.Size = New System.Drawing.Size(41, 13)
        Me.lblBefore.TabIndex = 37
        Me.lblBefore.Text = "Before:"
        '
        'lblIndentFirstLine
        '
        Me.lblIndentFirstLine.AutoSize = True
        Me.lblIndentFirstLine.Location = New System.Drawing.Point(284, 63)
        Me.lblIndentFirstLine.Name = "lblIndentFirstLine"
        Me.lblIndentFirstLine.Size = New System.Drawing.Size(78, 13)
        Me.lblIndentFirstLine.TabIndex = 33
        Me.lblIndentFirstLine.Text = "Indent first line:"
        '
        'lblAfterText
        '
        Me.lblAfterText.AutoSize = True
        Me.lblAfterText.Location = New System.Drawing.Point(27, 95)
        Me.lblAfterText.Name = "lblAfterText"
        Me.lblAfterText.Size = New System.Drawing.Size(52, 13)
        Me.lblAfterText.TabIndex = 32
        Me.lblAfterText.Text = "After text:"
        '
        'lblBeforeText
        '
        Me.lblBeforeText.AutoSize = True
        Me.lblBeforeText.Location = New System.Drawing.Point(27, 67)
        Me.lblBeforeText.Name = "lblBeforeText"
        Me.lblBeforeText.Size = New System.Drawing.Size(61, 13)
        Me.lblBeforeText.TabIndex = 31
        Me.lblBeforeText.Text = "Before text:"
        '
        'lblAlignment
        '
        Me.lblAlignment.AutoSize = True
        Me.lblAlignment.Location = New System.Drawing.Point(27, 20)
        Me.lblAlignment.Name = "lblAlignment"
        Me.lblAlignment.Size = New System.Drawing.Size(56, 13)
        Me.lblAlignment.TabIndex = 30
        Me.lblAlignment.Text = "Alignment:"
        '
        'cboAlignment
        '
        Me.cboAlignment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAlignment.FormattingEnabled = True
        Me.cboAlignment.Location = New System.Drawing.Point(126, 15)
        Me.cboAlignment.Name = "cboAlignment"
        Me.cboAlignment.Size = New System.Drawing.Size(121, 21)
        Me.cboAlignment.TabIndex = 29
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(82, 51)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(345, 2)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(67, 129)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(360, 2)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        '
        'frmParagraphProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(465, 317)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmParagraphProperties"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Paragraph Properties"
        Me.TabControl1.ResumeLayout(False)
        Me.tabIndentsAndSpacing.ResumeLayout(False)
        Me.tabIndentsAndSpacing.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabIndentsAndSpacing As System.Windows.Forms.TabPage
    Friend WithEvents lblSpacing As System.Windows.Forms.Label
    Friend WithEvents lblIndentation As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cboLineSpacing As System.Windows.Forms.ComboBox
    Friend WithEvents lblLineSpacing As System.Windows.Forms.Label
    Friend WithEvents lblWord As System.Windows.Forms.Label
    Friend WithEvents lblAfter As System.Windows.Forms.Label
    Friend WithEvents lblBefore As System.Windows.Forms.Label
    Friend WithEvents lblIndentFirstLine As System.Windows.Forms.Label
    Friend WithEvents lblAfterText As System.Windows.Forms.Label
    Friend WithEvents lblBeforeText As System.Windows.Forms.Label
    Friend WithEvents lblAlignment As System.Windows.Forms.Label
    Friend WithEvents cboAlignment As System.Windows.Forms.ComboBox
    Friend WithEvents numMarginLeft As ns7.ucUpDown
    Friend WithEvents numTextIndent As ns7.ucUpDown
    Friend WithEvents numWordSpacing As ns7.ucUpDown
    Friend WithEvents numMarginBottom As ns7.ucUpDown
    Friend WithEvents numMarginTop As ns7.ucUpDown
    Friend WithEvents numMarginRight As ns7.ucUpDown
End Class
End Namespace
