Imports WYSIWYG.HtmlEditorControl
Imports System.Resources
Imports system.windows.Forms
Imports HtmlEditor.Dialogs
Imports ns7
Imports ColorPickers

Namespace App.Dialogs2
Partial Friend Class frmTableProperties

    Private m_HtmlEditor As TelnerexHtmlEditor
    Private m_BorderSize As Integer
    Private m_Align As String
    Private m_Width As String
    Private m_WidthUnit As String
    Private m_Height As String
    Private m_HeightUnit As String
    Private m_BorderColor As System.Drawing.Color
    Private m_BorderLightColor As System.Drawing.Color
    Private m_BorderDarkColor As System.Drawing.Color
    Private m_CollapseBorder As Boolean
    Private m_BackgroundColor As System.Drawing.Color
    Private m_Background As String

    Public Sub New()
        InitializeComponent()
        ' Load and OK are wired here rather than with Handles, so also adding Handles to those
        ' methods would run them twice.
        AddHandler Load, AddressOf frmTableProperties_Load
        AddHandler btnOK.Click, AddressOf btnOK_Click
    End Sub

    Public Sub SetHtmlEditor(ByVal HtmlEditor As TelnerexHtmlEditor)
        m_HtmlEditor = HtmlEditor
    End Sub

    ''' <summary>
    ''' The width box and unit options are only editable while the width is specified. The designer
    ''' starts them disabled, with pixels selected.
    ''' </summary>
    Private Sub chkSpecifyWidth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSpecifyWidth.CheckedChanged
        If chkSpecifyWidth.Checked Then
            txtWidth.Enabled = True
            optWidthInPixels.Enabled = True
            optWidthInPercent.Enabled = True
        Else
            txtWidth.Enabled = False
            optWidthInPixels.Enabled = False
            optWidthInPercent.Enabled = False
        End If
    End Sub

    Private Sub chkSpecifyHeight_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSpecifyHeight.CheckedChanged
        If chkSpecifyHeight.Checked Then
            txtHeight.Enabled = True
            optHeightInPixels.Enabled = True
            optHeightInPercent.Enabled = True
        Else
            txtHeight.Enabled = False
            optHeightInPixels.Enabled = False
            optHeightInPercent.Enabled = False
        End If
    End Sub

    Private Sub chkUseBackgroundPicture_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseBackgroundPicture.CheckedChanged
        If chkUseBackgroundPicture.Checked Then
            txtFileName.Enabled = True
            btnBrowse.Enabled = True
        Else
            txtFileName.Enabled = False
            btnBrowse.Enabled = False
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim strDir As String
        Dim openfile As OpenFileDialog = New OpenFileDialog
        openfile.FileName = ""
        openfile.Filter = "All Pictures(*.gif;*.jpg;*.png;*.bmp;*.wmf;*.dib)|*.gif;*.jpg;*.png;*.bmp;*.wmf;*.dib|Web Image Formats(*.gif;*.jpg;*.jpeg;*.png)" & _
                           "|*.gif;*.jpg;*.jpeg;*.png|GIF(*.gif)|*.gif|JPEG(*.jpg;*.jpeg)|*.jpg;*.jpeg|PNG(*.png)|*.png|Bitmap Files(*.bmp)|*.bmp|Windows Metafi" & _
                           "les(*.wmf)|*.wmf"
        strDir = "Select Background Picture"
        ' The title comes from the language file, with strDir as the fallback. SetHtmlEditor must
        ' be called before Browse is used, or m_HtmlEditor is Nothing here.
        openfile.Title = NativeIni.GetString("TablePropertiesDlg", "SelectBackgroundPicture", strDir, m_HtmlEditor.LanguageConfig)
        ' Cancelling the file dialog keeps the current file name.
        If openfile.ShowDialog = DialogResult.OK Then
            txtFileName.Text = "file:///" & Replace(openfile.FileName, "\", "/")
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
End Namespace
