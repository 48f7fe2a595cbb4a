' Holds one saved set of image-editing options for the ImageProcessor library as a flat record: an
' integer ID, one Boolean switch per operation, and each operation's settings, named with the
' operation as prefix. Most settings are strings, even numeric ones such as widths, coordinates
' and percentages; Format_Formats is the only Integer setting. ID carries the SQLiteEasy
' PrimaryKey attribute, and every other property except _Unit_Optional_ carries SQLiteEasy Unique.
' The only logic is _Unit_Optional_, which maps the stored Resolution_Unit text onto the library's
' resolution unit enum, plus a private helper that draws a small blank bitmap.
Imports System.Drawing
Imports ImageProcessor
Imports ImageProcessor.Processors
Imports ImageProcessor.Imaging.Formats
Imports ImageProcessor.Imaging
Imports ImageProcessor.Imaging.Filters.Photo
Imports ImageProcessor.Imaging.Filters
Imports ImageProcessor.Colors
Imports System.ComponentModel

''' <summary>
''' Properties come in two layers: the Boolean switches say which operations are chosen, and the
''' prefixed groups further down hold their values. Nothing in the class ties a switch to its group
''' or checks that a switched-on operation has its settings filled in.
''' </summary>
Public Class ImageManipulationCls

#Region "Properties"

    ''' <summary>
    ''' ID is the record key and the only property marked PrimaryKey.
    ''' </summary>
    <SQLiteEasy.PrimaryKey>
    Public Property ID As Integer
    ''' <summary>
    ''' Each switch from Format through BitDepth has a settings group below that shares its name as
    ''' prefix. Hue's group sits under the PICKER heading.
    ''' </summary>
    <SQLiteEasy.Unique>
    Public Property Format As Boolean
    <SQLiteEasy.Unique>
    Public Property Resize As Boolean
    <SQLiteEasy.Unique>
    Public Property Watermark As Boolean
    <SQLiteEasy.Unique>
    Public Property ReplaceColor As Boolean
    <SQLiteEasy.Unique>
    Public Property Contrast As Boolean
    <SQLiteEasy.Unique>
    Public Property Brightness As Boolean
    <SQLiteEasy.Unique>
    Public Property BackgroundColor As Boolean
    <SQLiteEasy.Unique>
    Public Property GaussianBlur As Boolean
    <SQLiteEasy.Unique>
    Public Property Constrain As Boolean
    <SQLiteEasy.Unique>
    Public Property Crop As Boolean
    <SQLiteEasy.Unique>
    Public Property EntropyCrop As Boolean
    <SQLiteEasy.Unique>
    Public Property Flip As Boolean
    <SQLiteEasy.Unique>
    Public Property Filter As Boolean
    <SQLiteEasy.Unique>
    Public Property Hue As Boolean
    <SQLiteEasy.Unique>
    Public Property Gamma As Boolean
    <SQLiteEasy.Unique>
    Public Property GaussianSharpen As Boolean
    <SQLiteEasy.Unique>
    Public Property Halftone As Boolean
    <SQLiteEasy.Unique>
    Public Property Rotate As Boolean
    <SQLiteEasy.Unique>
    Public Property RotateBounded As Boolean
    <SQLiteEasy.Unique>
    Public Property RoundedCorners As Boolean
    <SQLiteEasy.Unique>
    Public Property Saturation As Boolean
    <SQLiteEasy.Unique>
    Public Property Tint As Boolean
    <SQLiteEasy.Unique>
    Public Property Vignette As Boolean
    <SQLiteEasy.Unique>
    Public Property Quality As Boolean
    <SQLiteEasy.Unique>
    Public Property Mask As Boolean
    <SQLiteEasy.Unique>
    Public Property Overlay As Boolean
    <SQLiteEasy.Unique>
    Public Property Resolution As Boolean
    <SQLiteEasy.Unique>
    Public Property Pixelate As Boolean
    <SQLiteEasy.Unique>
    Public Property Alpha As Boolean
    <SQLiteEasy.Unique>
    Public Property BitDepth As Boolean

    ''''''''''''
    '   PICKER    '
    ''''''''''''
    <SQLiteEasy.Unique>
    Public Property Hue_Degrees As String
    ''' <summary>
    ''' The Hue group pairs a degrees value kept as text with a Boolean Hue_Rotate, so a reader must
    ''' parse the first and can use the second directly.
    ''' </summary>
    <SQLiteEasy.Unique>
    Public Property Hue_Rotate As Boolean

    ''''''''''''
    '   FORMAT    '
    ''''''''''''
    <SQLiteEasy.Unique>
    Public Property Format_Formats As Integer
    ''''''''''''
    '   FILTER    '
    ''''''''''''
    <SQLiteEasy.Unique>
    Public Property Filter_Filters As String


    ''''''''''''
    '   RESIZE    '
    ''''''''''''
    <SQLiteEasy.Unique>
    Public Property Resize_Width As String
    <SQLiteEasy.Unique>
    Public Property Resize_Height As String

    ''''''''''''
    '   WATERMARK '
    ''''''''''''
    <SQLiteEasy.Unique>
    Public Property Watermark_FontFamily As String
    <SQLiteEasy.Unique>
    Public Property Watermark_FontSize As String
    <SQLiteEasy.Unique>
    Public Property Watermark_FontColor As String
    <SQLiteEasy.Unique>
    Public Property Watermark_X As String
    <SQLiteEasy.Unique>
    Public Property Watermark_Y As String
    <SQLiteEasy.Unique>
    Public Property Watermark_Texture As String
    ''' <summary>
    ''' Watermark mixes text settings (font family, size, color, position, texture, opacity, style)
    ''' with three Boolean options: DropShadow, RightToLeft and Vertical.
    ''' </summary>
    <SQLiteEasy.Unique>
    Public Property Watermark_DropShadow As Boolean
    <SQLiteEasy.Unique>
    Public Property Watermark_Opacity As String
    <SQLiteEasy.Unique>
    Public Property Watermark_RightToLeft As Boolean
    <SQLiteEasy.Unique>
    Public Property Watermark_FontStyle As String
    <SQLiteEasy.Unique>
    Public Property Watermark_Vertical As Boolean

    ''''''''''''
    '   REPLACECOLOR'
    ''''''''''''
    <SQLiteEasy.Unique>
    Public Property ReplaceColor_OldColor As String
    <SQLiteEasy.Unique>
    Public Property ReplaceColor_NewColor As String
    <SQLiteEasy.Unique>
    Public Property ReplaceColor_Fuzziness As String

    ''''''''''''
    '   CONTRAST    '
    ''''''''''''
    <SQLiteEasy.Unique>
    Public Property Contrast_Percentage As String

    ''''''''''''
    '   BRIGHTNESS    '
    ''''''''''''
    <SQLiteEasy.Unique>
    Public Property Brightness_Percentage As String

    ''''''''''''''
    ' BACKGROUNDCOLOR  '
    ''''''''''''''
    <SQLiteEasy.Unique>
    Public Property BackgroundColor_BackgroundColorRGB As String

    ''''''''''''''
    '   GAUSSIANBLUR   '
    ''''''''''''''
    <SQLiteEasy.Unique>
    Public Property GaussianBlur_Sigma As String
    <SQLiteEasy.Unique>
    Public Property GaussianBlur_Size As String
    <SQLiteEasy.Unique>
    Public Property GaussianBlur_Threshold As String

    ''''''''''''''
    '   CONSTRAIN    '
    ''''''''''''''
    <SQLiteEasy.Unique>
    Public Property Constrain_Width As String
    <SQLiteEasy.Unique>
    Public Property Constrain_Height As String

    ''''''''''''''
    '   CROP    '
    ''''''''''''''
    <SQLiteEasy.Unique>
    Public Property Crop_Left As String
    <SQLiteEasy.Unique>
    Public Property Crop_Top As String
    <SQLiteEasy.Unique>
    Public Property Crop_Right As String
    <SQLiteEasy.Unique>
    Public Property Crop_Bottom As String
    <SQLiteEasy.Unique>
    Public Property Crop_CropMode As String

    ''''''''''''''
    '   ENTROPYCROP   '
    ''''''''''''''
    <SQLiteEasy.Unique>
    Public Property EntropyCrop_ThresholdByte As String

    ''''''''''''''
    '   FLIP    '
    ''''''''''''''
    <SQLiteEasy.Unique>
    Public Property Flip_Vertically As Boolean
    <SQLiteEasy.Unique>
    Public Property Flip_Both As Boolean

    ''''''''''''''
    '   GAMMA    '
    ''''''''''''''
    <SQLiteEasy.Unique>
    Public Property Gamma_Value As String

    ''''''''''''''
    '   GAUSSIANSHARPEN   '
    ''''''''''''''
    <SQLiteEasy.Unique>
    Public Property GaussianSharpen_Sigma As String
    <SQLiteEasy.Unique>
    Public Property GaussianSharpen_Size As String
    <SQLiteEasy.Unique>
    Public Property GaussianSharpen_Threshold As String

    ''''''''''''''
    '   HALFTONE    '
    ''''''''''''''
    <SQLiteEasy.Unique>
    Public Property Halftone_ComicMode As Boolean

    ''''''''''''''
    '   ROTATE    '
    ''''''''''''''
    <SQLiteEasy.Unique>
    Public Property Rotate_Degrees As String

    ''''''''''''''
    '   ROTATEBOUNDED   '
    ''''''''''''''
    <SQLiteEasy.Unique>
    Public Property RotateBounded_Degrees As String

    ''''''''''''''
    '   ROUNDEDCORNERS    '
    ''''''''''''''
    <SQLiteEasy.Unique>
    Public Property RoundedCorners_TopLeft As Boolean
    ''' <summary>
    ''' Each corner has its own flag, but all four share the single RoundedCorners_Radius value.
    ''' </summary>
    <SQLiteEasy.Unique>
    Public Property RoundedCorners_BottomRight As Boolean
    <SQLiteEasy.Unique>
    Public Property RoundedCorners_TopRight As Boolean
    <SQLiteEasy.Unique>
    Public Property RoundedCorners_BottomLeft As Boolean
    <SQLiteEasy.Unique>
    Public Property RoundedCorners_Radius As String

    ''''''''''''''
    '   SATURATION    '
    ''''''''''''''
    <SQLiteEasy.Unique>
    Public Property Saturation_Percentage As String

    ''''''''''''''
    '   TINT    '
    ''''''''''''''
    <SQLiteEasy.Unique>
    Public Property Tint_TintColorRGB As String

    ''''''''''''''
    '   VIGNETTE    '
    ''''''''''''''
    <SQLiteEasy.Unique>
    Public Property Vignette_VignetteColorRGB As String

    ''''''''''''''
    '   QUALITY    '
    ''''''''''''''
    <SQLiteEasy.Unique>
    Public Property Quality_Percentage As String

    ''''''''''''''
    '   MASK    '
    ''''''''''''''
    <SQLiteEasy.Unique>
    Public Property Mask_MaskImage As String
    <SQLiteEasy.Unique>
    Public Property Mask_Width As String
    <SQLiteEasy.Unique>
    Public Property Mask_Height As String
    <SQLiteEasy.Unique>
    Public Property Mask_X As String
    <SQLiteEasy.Unique>
    Public Property Mask_Y As String
    <SQLiteEasy.Unique>
    Public Property Mask_Opacity As String

    ''' <summary>
    ''' Builds a 20 by 20 bitmap painted white, an image that needs no file on disk. The Bitmap is
    ''' returned undisposed, so the caller owns it and must dispose it.
    ''' </summary>
    Private Function CreateEmptyFakeImage() As Bitmap
        Dim img As New Bitmap(20, 20)
        ' The Graphics is disposed at End Using, before the bitmap is returned, so only the bitmap
        ' outlives the method.
        Using g As Graphics = Graphics.FromImage(img)
            Dim rect As New Rectangle(0, 0, 20, 20)
            ' The fill covers the whole 20 by 20 area; without it a new Bitmap's pixels start out
            ' transparent rather than white.
            g.FillRectangle(Brushes.White, rect)
        End Using
        Return img
    End Function

    ''''''''''''''
    '   OVERLAY   '
    ''''''''''''''
    <SQLiteEasy.Unique>
    Public Property Overlay_MaskImage As String
    ''' <summary>
    ''' Overlay repeats the Mask group field for field, down to the MaskImage name for its image
    ''' text.
    ''' </summary>
    <SQLiteEasy.Unique>
    Public Property Overlay_Width As String
    <SQLiteEasy.Unique>
    Public Property Overlay_Height As String
    <SQLiteEasy.Unique>
    Public Property Overlay_X As String
    <SQLiteEasy.Unique>
    Public Property Overlay_Y As String
    <SQLiteEasy.Unique>
    Public Property Overlay_Opacity As String

    ''''''''''''''''''
    '   RESOLUTION    '
    ''''''''''''''''''
    <SQLiteEasy.Unique>
    Public Property Resolution_Horizontal As String
    <SQLiteEasy.Unique>
    Public Property Resolution_Vertical As String
    ''' <summary>
    ''' Resolution_Unit holds the unit as text; _Unit_Optional_ below reads it as 0 or 1.
    ''' </summary>
    <SQLiteEasy.Unique>
    Public Property Resolution_Unit As String

    ''' <summary>
    ''' These System.ComponentModel attributes are metadata for designers and data binding. This
    ''' property is a derived, read-only view of Resolution_Unit and, unlike the stored properties,
    ''' carries no SQLiteEasy attribute.
    ''' </summary>
    <DefaultValue(0)>
    <Category("Resolution")>
    <Bindable(True)>
    <Description("string")>
    Public ReadOnly Property _Unit_Optional_ As String

        Get

            ' Assigning the integer 0 to the enum compiles only with Option Strict Off. This zero
            ' value is what gets returned when Resolution_Unit matches neither case.
            Dim Unit As ImageProcessor.Imaging.MetaData.PropertyTagResolutionUnit
            Unit = 0

            ' Select Case compares a String with numbers, so Visual Basic converts Resolution_Unit
            ' to a number first. For example, "0" gives Cm, "1" or "1.0" gives Inch, and "2" falls
            ' through and keeps the zero value. Text that is not numeric cannot be converted and
            ' raises an InvalidCastException.
            Select Case Resolution_Unit
                Case 0
                    Unit = ImageProcessor.Imaging.MetaData.PropertyTagResolutionUnit.Cm
                Case 1
                    Unit = ImageProcessor.Imaging.MetaData.PropertyTagResolutionUnit.Inch
            End Select

            ' The enum is converted implicitly to String on return. The caller gets its underlying
            ' number as text, not the member name.
            Return Unit

        End Get

    End Property

    ''''''''''''''''''
    '   PIXELATE    '
    ''''''''''''''''''
    <SQLiteEasy.Unique>
    Public Property Pixelate_PixelSize As String
    ''' <summary>
    ''' Pixelate takes a pixel size plus an area given by X, Y, width and height, all as text like
    ''' the Mask and Overlay positions.
    ''' </summary>
    <SQLiteEasy.Unique>
    Public Property Pixelate_Width As String
    <SQLiteEasy.Unique>
    Public Property Pixelate_Height As String
    <SQLiteEasy.Unique>
    Public Property Pixelate_X As String
    ''' <summary>
    ''' Alpha and BitDepth, the last two groups, each hold a single percentage string, matching
    ''' Contrast, Brightness, Saturation and Quality.
    ''' </summary>
    <SQLiteEasy.Unique>
    Public Property Pixelate_Y As String

    ''''''''''''''''''
    '   ALPHA    '
    ''''''''''''''''''
    <SQLiteEasy.Unique>
    Public Property Alpha_Percentage As String

    ''''''''''''''''''
    '   BITDEPTH    '
    ''''''''''''''''''
    <SQLiteEasy.Unique>
    Public Property BitDepth_Percentage As String

#End Region


End Class
