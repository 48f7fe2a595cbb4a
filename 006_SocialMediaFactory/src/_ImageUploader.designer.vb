<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class _ImageUploader
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents L_apptitle As System.Windows.Forms.Label
    Friend WithEvents P_t As System.Windows.Forms.Panel
    Friend WithEvents P_TITLE As System.Windows.Forms.Panel
    Friend WithEvents Button_close As System.Windows.Forms.Button
    Friend WithEvents P_d As System.Windows.Forms.Panel
    Friend WithEvents P_u As System.Windows.Forms.Panel
    Friend WithEvents P_r As System.Windows.Forms.Panel
    Friend WithEvents P_l As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip_upload2 As System.Windows.Forms.ToolStrip
    Friend WithEvents B_AddImagesFromPDF As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Webpage2Img As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_StartAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_ApplyManipulationForAllCheckedImages As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_ClearList As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_OpenInGalary As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents P_Footer As System.Windows.Forms.Panel
    Friend WithEvents P_f As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CB_GetImageSize As SocialMedia_Factory.UploadBasketButton
    Friend WithEvents DataGridViewProgressColumn1 As SocialMedia_Factory.DataGridViewProgressColumn
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents DataGridViewImageColumn2 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents ProgressIndicator1 As SocialMedia_Factory.ProgressIndicator
    Friend WithEvents Col_CB As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Col_servers As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Col_imglocation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_size As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_progress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_percentage As SocialMedia_Factory.DataGridViewProgressColumn
    Friend WithEvents Col_output As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_ApplyManipulation As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Col_start As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Col_cancel As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents TSB_BannerImage As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_ManipulationSettings As System.Windows.Forms.ToolStripButton
    Friend WithEvents B_Minimize As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_GifImage As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_VideoFrames As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents L_SpeedMeter As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CB_Shorten As SocialMedia_Factory.UploadBasketButton
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_ClipboardImage As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GB_ShareOutput As SocialMedia_Factory.GlassButton
    Friend WithEvents P_seprit2 As System.Windows.Forms.Panel
    Friend WithEvents GB_OpenInputFolder As SocialMedia_Factory.GlassButton
    Friend WithEvents P_seprit As System.Windows.Forms.Label
    Friend WithEvents GB_SaveInputImg As SocialMedia_Factory.GlassButton
    Friend WithEvents B_CopyOutputUrl As SocialMedia_Factory.GlassButton
    Friend WithEvents P_seprit4 As System.Windows.Forms.Panel
    Friend WithEvents P_seprit3 As System.Windows.Forms.Label
    Friend WithEvents B_SendToCloud As SocialMedia_Factory.GlassButton
    Friend WithEvents P_seprit5 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip_upload As System.Windows.Forms.Panel
    Friend WithEvents TSB_AddlocalImagePath As GlassButton
    Friend WithEvents TSB_AddImageUrl As SocialMedia_Factory.GlassButton
    Friend WithEvents TSB_AddlocalFolderImagePath As SocialMedia_Factory.GlassButton
    Friend WithEvents TSB_AddImageFromCloud As SocialMedia_Factory.GlassButton
    Friend WithEvents TSB_AddImageFromWebPage As SocialMedia_Factory.GlassButton
    Friend WithEvents TSB_AddlocalZipPath As SocialMedia_Factory.GlassButton
    Friend WithEvents TSB_MultiVideoThumbnail As SocialMedia_Factory.GlassButton
    Friend WithEvents B_AddMenu As SocialMedia_Factory.GlassButton
    Friend WithEvents AddMenu1 As SocialMedia_Factory.ColoredContextMenuStrip
    Friend WithEvents AddLocalImagesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddImageUrlToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddLocalImagesFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddImagesFromYourCloudToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddImageFromWebPageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddImagesFromZipToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddImagesFromPdfToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Webpage2ImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents P_seprit6 As System.Windows.Forms.Panel
    Friend WithEvents GB_SaveAllCheckedInputImgs As GlassButton
End Class
