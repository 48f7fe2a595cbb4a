<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class _ImageManipulation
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
    Friend WithEvents FLP_Tasks As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents K_Format As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_Resize As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_Watermark As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_ReplaceColor As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_Contrast As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_Brightness As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_BackgroundColor As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_GaussianBlur As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_Constrain As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_Crop As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_EntropyCrop As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_Flip As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_Filter As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_Hue As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_Gamma As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_GaussianSharpen As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_Halftone As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_Rotate As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_RotateBounded As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_RoundedCorners As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_Saturation As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_Tint As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_Vignette As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_Quality As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_Mask As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_Overlay As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_Resolution As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_Pixelate As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_Alpha As SocialMedia_Factory.ascCheckBox
    Friend WithEvents K_BitDepth As SocialMedia_Factory.ascCheckBox
    Friend WithEvents FLP_TasksSettings As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents P_Format As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents CBox_Formats As SocialMedia_Factory.FlatComboBox
    Friend WithEvents P_Resize As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents T_Resize_Height As SocialMedia_Factory.TextboxButton
    Friend WithEvents T_Resize_Width As SocialMedia_Factory.TextboxButton
    Friend WithEvents P_Watermark As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents T_Watermark_Texture As SocialMedia_Factory.TextboxButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents T_Watermark_Opacity As SocialMedia_Factory.FlatTrackBar
    Friend WithEvents CBox_Watermark_FontStyle As SocialMedia_Factory.FlatComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CB_Watermark_Vertical As SocialMedia_Factory.RoundFlatCheckbox
    Friend WithEvents CB_Watermark_RightToLeft As SocialMedia_Factory.RoundFlatCheckbox
    Friend WithEvents CB_Watermark_DropShadow As SocialMedia_Factory.RoundFlatCheckbox
    Friend WithEvents T_Watermark_Y As SocialMedia_Factory.RoundedTextbox
    Friend WithEvents T_Watermark_X As SocialMedia_Factory.RoundedTextbox
    Friend WithEvents T_Watermark_FontColor As SocialMedia_Factory.TextboxButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents T_Watermark_FontSize As SocialMedia_Factory.RoundedTextbox
    Friend WithEvents CBox_Watermark_FontFamily As SocialMedia_Factory.FlatComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ExpandCollapsePanel4 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents T_ReplaceColor_Fuzziness As SocialMedia_Factory.FlatTrackBar
    Friend WithEvents T_ReplaceColor_NewColorRGB As SocialMedia_Factory.TextboxButton
    Friend WithEvents T_ReplaceColor_OldColorRGB As SocialMedia_Factory.TextboxButton
    Friend WithEvents ExpandCollapsePanel5 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents T_Contrast_Percentage As SocialMedia_Factory.FlatTrackBar
    Friend WithEvents ExpandCollapsePanel6 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents T_Brightness_Percentage As SocialMedia_Factory.FlatTrackBar
    Friend WithEvents ExpandCollapsePanel7 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents T_BackgroundColor_ColorRGB As SocialMedia_Factory.TextboxButton
    Friend WithEvents ExpandCollapsePanel8 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents T_GaussianBlur_Threshold As SocialMedia_Factory.TextboxButton
    Friend WithEvents T_GaussianBlur_Size As SocialMedia_Factory.TextboxButton
    Friend WithEvents T_GaussianBlur_Sigma As SocialMedia_Factory.TextboxButton
    Friend WithEvents ExpandCollapsePanel9 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents T_Constrain_Height As SocialMedia_Factory.TextboxButton
    Friend WithEvents T_Constrain_Width As SocialMedia_Factory.TextboxButton
    Friend WithEvents ExpandCollapsePanel10 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents CBox_Crop_CropMode As SocialMedia_Factory.FlatComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents T_Crop_Bottom As SocialMedia_Factory.TextboxButton
    Friend WithEvents T_Crop_Right As SocialMedia_Factory.TextboxButton
    Friend WithEvents T_Crop_Top As SocialMedia_Factory.TextboxButton
    Friend WithEvents T_Crop_Left As SocialMedia_Factory.TextboxButton
    Friend WithEvents ExpandCollapsePanel11 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents T_EntropyCrop_ThresholdByte As SocialMedia_Factory.TextboxButton
    Friend WithEvents ExpandCollapsePanel12 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents CBox_Filter As SocialMedia_Factory.FlatComboBox
    Friend WithEvents ExpandCollapsePanel13 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents CB_Flip_Both As SocialMedia_Factory.RoundFlatCheckbox
    Friend WithEvents CB_Flip_Vertically As SocialMedia_Factory.RoundFlatCheckbox
    Friend WithEvents ExpandCollapsePanel14 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents T_Gamma_Value As SocialMedia_Factory.TextboxButton
    Friend WithEvents ExpandCollapsePanel15 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents T_GaussianSharpen_Threshold As SocialMedia_Factory.TextboxButton
    Friend WithEvents T_GaussianSharpen_Size As SocialMedia_Factory.TextboxButton
    Friend WithEvents T_GaussianSharpen_Sigma As SocialMedia_Factory.TextboxButton
    Friend WithEvents ExpandCollapsePanel16 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents CB_Halftone_ComicMode As SocialMedia_Factory.RoundFlatCheckbox
    Friend WithEvents ExpandCollapsePanel17 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents CB_Hue_Rotate As SocialMedia_Factory.RoundFlatCheckbox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents T_Hue_Degrees As SocialMedia_Factory.TextboxButton
    Friend WithEvents ExpandCollapsePanel18 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents T_Rotate_Degrees As SocialMedia_Factory.TextboxButton
    Friend WithEvents ExpandCollapsePanel19 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents T_RotateBounded_Degrees As SocialMedia_Factory.TextboxButton
    Friend WithEvents ExpandCollapsePanel20 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents T_RoundedCorners_Radius As SocialMedia_Factory.TextboxButton
    Friend WithEvents CB_RoundedCorners_BottomLeft As SocialMedia_Factory.RoundFlatCheckbox
    Friend WithEvents CB_RoundedCorners_BottomRight As SocialMedia_Factory.RoundFlatCheckbox
    Friend WithEvents CB_RoundedCorners_TopRight As SocialMedia_Factory.RoundFlatCheckbox
    Friend WithEvents CB_RoundedCorners_TopLeft As SocialMedia_Factory.RoundFlatCheckbox
    Friend WithEvents ExpandCollapsePanel21 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents T_Saturation_Percentage As SocialMedia_Factory.FlatTrackBar
    Friend WithEvents ExpandCollapsePanel22 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents T_Tint_ColorRGB As SocialMedia_Factory.TextboxButton
    Friend WithEvents ExpandCollapsePanel1 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents T_Vignette_ColorRGB As SocialMedia_Factory.TextboxButton
    Friend WithEvents ExpandCollapsePanel2 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents T_Quality_Percentage As SocialMedia_Factory.FlatTrackBar
    Friend WithEvents ExpandCollapsePanel3 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CBox_Resolution_Unit As SocialMedia_Factory.FlatComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents T_Resolution_Vertical As SocialMedia_Factory.TextboxButton
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents T_Resolution_Horizontal As SocialMedia_Factory.TextboxButton
    Friend WithEvents ExpandCollapsePanel23 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents T_Mask_Opacity As SocialMedia_Factory.FlatTrackBar
    Friend WithEvents T_Mask_Y As SocialMedia_Factory.TextboxButton
    Friend WithEvents T_Mask_X As SocialMedia_Factory.TextboxButton
    Friend WithEvents T_Mask_Height As SocialMedia_Factory.TextboxButton
    Friend WithEvents T_Mask_Width As SocialMedia_Factory.TextboxButton
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents T_Mask_MaskImage As SocialMedia_Factory.TextboxButton
    Friend WithEvents ExpandCollapsePanel24 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents T_Overlay_Opacity As SocialMedia_Factory.FlatTrackBar
    Friend WithEvents T_Overlay_Y As SocialMedia_Factory.TextboxButton
    Friend WithEvents T_Overlay_X As SocialMedia_Factory.TextboxButton
    Friend WithEvents T_Overlay_Height As SocialMedia_Factory.TextboxButton
    Friend WithEvents T_Overlay_Width As SocialMedia_Factory.TextboxButton
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents T_Overlay_MaskImage As SocialMedia_Factory.TextboxButton
    Friend WithEvents ExpandCollapsePanel25 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents T_Pixelate_PixelSize As SocialMedia_Factory.TextboxButton
    Friend WithEvents T_Pixelate_Y As SocialMedia_Factory.TextboxButton
    Friend WithEvents T_Pixelate_X As SocialMedia_Factory.TextboxButton
    Friend WithEvents T_Pixelate_Height As SocialMedia_Factory.TextboxButton
    Friend WithEvents T_Pixelate_Width As SocialMedia_Factory.TextboxButton
    Friend WithEvents ExpandCollapsePanel26 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents T_Alpha_Percentage As SocialMedia_Factory.FlatTrackBar
    Friend WithEvents ExpandCollapsePanel27 As SocialMedia_Factory.ExpandCollapsePanel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents T_BitDepth_Value As SocialMedia_Factory.RoundedTextbox
End Class
