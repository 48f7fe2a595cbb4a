Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports ImageProcessor
Imports ImageProcessor.Imaging
Imports ImageProcessor.Imaging.Formats
Imports ImageProcessor.Imaging.Filters.Photo
Imports ImageProcessor.Imaging.MetaData

Partial Class _ImageManipulation

    ''' <summary>The colour picker the colour buttons open.</summary>
    Friend ReadOnly ColorPicker As New ColorDialog With {.FullOpen = True}

    Private Sub _ImageManipulation_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim Drag1 As New DragControl With {.TargetControl = P_TITLE, .MaximiseOnDoubleClick = False}
        Dim Drag2 As New DragControl With {.TargetControl = L_apptitle, .MaximiseOnDoubleClick = False}

        ' The lists the designer leaves empty: installed fonts, font styles, crop modes and the
        ' resolution units in the order ImageManipulationCls._Unit_Optional_ reads them (0 Cm, 1 Inch).
        Dim Families As FontFamily() = FontFamily.Families
        CBox_Watermark_FontFamily.Items.AddRange(Families.Select(Function(f) f.Name).ToArray())
        For Each Family As FontFamily In Families
            Family.Dispose()
        Next
        CBox_Watermark_FontStyle.Items.AddRange([Enum].GetNames(GetType(FontStyle)))
        CBox_Crop_CropMode.Items.AddRange([Enum].GetNames(GetType(CropMode)))
        CBox_Resolution_Unit.Items.AddRange(New Object() {"Cm", "Inch"})

        ShowSettings(New SettingModule().TheManipulationSettings_DB)
    End Sub

    Private Sub _ImageManipulation_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Using db As New SQLiteConnection(SettingModule.SettingsFile("ImageManipulation.db3"), True)
            db.CreateTable(Of ImageManipulationCls)()
            db.InsertOrReplace(ReadSettings())
        End Using
    End Sub

    Private Sub ColorButtons_BTNButtonClicked(sender As Object, e As EventArgs) Handles T_BackgroundColor_ColorRGB.BTNButtonClicked,
        T_ReplaceColor_NewColorRGB.BTNButtonClicked, T_ReplaceColor_OldColorRGB.BTNButtonClicked, T_Tint_ColorRGB.BTNButtonClicked,
        T_Vignette_ColorRGB.BTNButtonClicked, T_Watermark_FontColor.BTNButtonClicked
        Dim Box As TextboxButton = CType(sender, TextboxButton)
        If ColorPicker.ShowDialog(Me) = DialogResult.OK Then
            Box.Text = ColorToText(ColorPicker.Color)
        End If
    End Sub

#Region "Settings <-> controls"

    ''' <summary>
    ''' Puts a stored row into the controls. Track bars hold their position (0 to 10) as text.
    ''' </summary>
    Private Sub ShowSettings(S As ImageManipulationCls)
        K_Format.Checked = S.Format : K_Resize.Checked = S.Resize : K_Watermark.Checked = S.Watermark
        K_ReplaceColor.Checked = S.ReplaceColor : K_Contrast.Checked = S.Contrast : K_Brightness.Checked = S.Brightness
        K_BackgroundColor.Checked = S.BackgroundColor : K_GaussianBlur.Checked = S.GaussianBlur : K_Constrain.Checked = S.Constrain
        K_Crop.Checked = S.Crop : K_EntropyCrop.Checked = S.EntropyCrop : K_Flip.Checked = S.Flip : K_Filter.Checked = S.Filter
        K_Hue.Checked = S.Hue : K_Gamma.Checked = S.Gamma : K_GaussianSharpen.Checked = S.GaussianSharpen
        K_Halftone.Checked = S.Halftone : K_Rotate.Checked = S.Rotate : K_RotateBounded.Checked = S.RotateBounded
        K_RoundedCorners.Checked = S.RoundedCorners : K_Saturation.Checked = S.Saturation : K_Tint.Checked = S.Tint
        K_Vignette.Checked = S.Vignette : K_Quality.Checked = S.Quality : K_Mask.Checked = S.Mask : K_Overlay.Checked = S.Overlay
        K_Resolution.Checked = S.Resolution : K_Pixelate.Checked = S.Pixelate : K_Alpha.Checked = S.Alpha : K_BitDepth.Checked = S.BitDepth

        T_Hue_Degrees.Text = S.Hue_Degrees : CB_Hue_Rotate.Checked = S.Hue_Rotate
        If S.Format_Formats >= 0 AndAlso S.Format_Formats < CBox_Formats.Items.Count Then CBox_Formats.SelectedIndex = S.Format_Formats
        SelectItem(CBox_Filter, S.Filter_Filters)
        T_Resize_Width.Text = S.Resize_Width : T_Resize_Height.Text = S.Resize_Height

        SelectItem(CBox_Watermark_FontFamily, S.Watermark_FontFamily)
        T_Watermark_FontSize.Text = S.Watermark_FontSize : T_Watermark_FontColor.Text = S.Watermark_FontColor
        T_Watermark_X.Text = S.Watermark_X : T_Watermark_Y.Text = S.Watermark_Y : T_Watermark_Texture.Text = S.Watermark_Texture
        CB_Watermark_DropShadow.Checked = S.Watermark_DropShadow : T_Watermark_Opacity.Value = ToInt(S.Watermark_Opacity, 0)
        CB_Watermark_RightToLeft.Checked = S.Watermark_RightToLeft : SelectItem(CBox_Watermark_FontStyle, S.Watermark_FontStyle)
        CB_Watermark_Vertical.Checked = S.Watermark_Vertical

        T_ReplaceColor_OldColorRGB.Text = S.ReplaceColor_OldColor : T_ReplaceColor_NewColorRGB.Text = S.ReplaceColor_NewColor
        T_ReplaceColor_Fuzziness.Value = ToInt(S.ReplaceColor_Fuzziness, 0)
        T_Contrast_Percentage.Value = ToInt(S.Contrast_Percentage, 0)
        T_Brightness_Percentage.Value = ToInt(S.Brightness_Percentage, 0)
        T_BackgroundColor_ColorRGB.Text = S.BackgroundColor_BackgroundColorRGB
        T_GaussianBlur_Sigma.Text = S.GaussianBlur_Sigma : T_GaussianBlur_Size.Text = S.GaussianBlur_Size : T_GaussianBlur_Threshold.Text = S.GaussianBlur_Threshold
        T_Constrain_Width.Text = S.Constrain_Width : T_Constrain_Height.Text = S.Constrain_Height
        T_Crop_Left.Text = S.Crop_Left : T_Crop_Top.Text = S.Crop_Top : T_Crop_Right.Text = S.Crop_Right : T_Crop_Bottom.Text = S.Crop_Bottom
        SelectItem(CBox_Crop_CropMode, S.Crop_CropMode)
        T_EntropyCrop_ThresholdByte.Text = S.EntropyCrop_ThresholdByte
        CB_Flip_Vertically.Checked = S.Flip_Vertically : CB_Flip_Both.Checked = S.Flip_Both
        T_Gamma_Value.Text = S.Gamma_Value
        T_GaussianSharpen_Sigma.Text = S.GaussianSharpen_Sigma : T_GaussianSharpen_Size.Text = S.GaussianSharpen_Size : T_GaussianSharpen_Threshold.Text = S.GaussianSharpen_Threshold
        CB_Halftone_ComicMode.Checked = S.Halftone_ComicMode
        T_Rotate_Degrees.Text = S.Rotate_Degrees : T_RotateBounded_Degrees.Text = S.RotateBounded_Degrees
        CB_RoundedCorners_TopLeft.Checked = S.RoundedCorners_TopLeft : CB_RoundedCorners_TopRight.Checked = S.RoundedCorners_TopRight
        CB_RoundedCorners_BottomLeft.Checked = S.RoundedCorners_BottomLeft : CB_RoundedCorners_BottomRight.Checked = S.RoundedCorners_BottomRight
        T_RoundedCorners_Radius.Text = S.RoundedCorners_Radius
        T_Saturation_Percentage.Value = ToInt(S.Saturation_Percentage, 0)
        T_Tint_ColorRGB.Text = S.Tint_TintColorRGB
        T_Vignette_ColorRGB.Text = S.Vignette_VignetteColorRGB
        T_Quality_Percentage.Value = ToInt(S.Quality_Percentage, 0)
        T_Mask_MaskImage.Text = S.Mask_MaskImage : T_Mask_Width.Text = S.Mask_Width : T_Mask_Height.Text = S.Mask_Height
        T_Mask_X.Text = S.Mask_X : T_Mask_Y.Text = S.Mask_Y : T_Mask_Opacity.Value = ToInt(S.Mask_Opacity, 0)
        T_Overlay_MaskImage.Text = S.Overlay_MaskImage : T_Overlay_Width.Text = S.Overlay_Width : T_Overlay_Height.Text = S.Overlay_Height
        T_Overlay_X.Text = S.Overlay_X : T_Overlay_Y.Text = S.Overlay_Y : T_Overlay_Opacity.Value = ToInt(S.Overlay_Opacity, 0)
        T_Resolution_Horizontal.Text = S.Resolution_Horizontal : T_Resolution_Vertical.Text = S.Resolution_Vertical
        Dim Unit As Integer = ToInt(S.Resolution_Unit, -1)
        If Unit >= 0 AndAlso Unit < CBox_Resolution_Unit.Items.Count Then CBox_Resolution_Unit.SelectedIndex = Unit
        T_Pixelate_PixelSize.Text = S.Pixelate_PixelSize : T_Pixelate_Width.Text = S.Pixelate_Width : T_Pixelate_Height.Text = S.Pixelate_Height
        T_Pixelate_X.Text = S.Pixelate_X : T_Pixelate_Y.Text = S.Pixelate_Y
        T_Alpha_Percentage.Value = ToInt(S.Alpha_Percentage, 0)
        T_BitDepth_Value.Text = S.BitDepth_Percentage
    End Sub

    ''' <summary>Row 1 as the controls show it.</summary>
    Private Function ReadSettings() As ImageManipulationCls
        Return New ImageManipulationCls With {
            .ID = 1,
            .Format = K_Format.Checked, .Resize = K_Resize.Checked, .Watermark = K_Watermark.Checked,
            .ReplaceColor = K_ReplaceColor.Checked, .Contrast = K_Contrast.Checked, .Brightness = K_Brightness.Checked,
            .BackgroundColor = K_BackgroundColor.Checked, .GaussianBlur = K_GaussianBlur.Checked, .Constrain = K_Constrain.Checked,
            .Crop = K_Crop.Checked, .EntropyCrop = K_EntropyCrop.Checked, .Flip = K_Flip.Checked, .Filter = K_Filter.Checked,
            .Hue = K_Hue.Checked, .Gamma = K_Gamma.Checked, .GaussianSharpen = K_GaussianSharpen.Checked,
            .Halftone = K_Halftone.Checked, .Rotate = K_Rotate.Checked, .RotateBounded = K_RotateBounded.Checked,
            .RoundedCorners = K_RoundedCorners.Checked, .Saturation = K_Saturation.Checked, .Tint = K_Tint.Checked,
            .Vignette = K_Vignette.Checked, .Quality = K_Quality.Checked, .Mask = K_Mask.Checked, .Overlay = K_Overlay.Checked,
            .Resolution = K_Resolution.Checked, .Pixelate = K_Pixelate.Checked, .Alpha = K_Alpha.Checked, .BitDepth = K_BitDepth.Checked,
            .Hue_Degrees = T_Hue_Degrees.Text, .Hue_Rotate = CB_Hue_Rotate.Checked,
            .Format_Formats = CBox_Formats.SelectedIndex,
            .Filter_Filters = CStr(CBox_Filter.SelectedItem),
            .Resize_Width = T_Resize_Width.Text, .Resize_Height = T_Resize_Height.Text,
            .Watermark_FontFamily = CStr(CBox_Watermark_FontFamily.SelectedItem), .Watermark_FontSize = T_Watermark_FontSize.Text,
            .Watermark_FontColor = T_Watermark_FontColor.Text, .Watermark_X = T_Watermark_X.Text, .Watermark_Y = T_Watermark_Y.Text,
            .Watermark_Texture = T_Watermark_Texture.Text, .Watermark_DropShadow = CB_Watermark_DropShadow.Checked,
            .Watermark_Opacity = T_Watermark_Opacity.Value.ToString(), .Watermark_RightToLeft = CB_Watermark_RightToLeft.Checked,
            .Watermark_FontStyle = CStr(CBox_Watermark_FontStyle.SelectedItem), .Watermark_Vertical = CB_Watermark_Vertical.Checked,
            .ReplaceColor_OldColor = T_ReplaceColor_OldColorRGB.Text, .ReplaceColor_NewColor = T_ReplaceColor_NewColorRGB.Text,
            .ReplaceColor_Fuzziness = T_ReplaceColor_Fuzziness.Value.ToString(),
            .Contrast_Percentage = T_Contrast_Percentage.Value.ToString(),
            .Brightness_Percentage = T_Brightness_Percentage.Value.ToString(),
            .BackgroundColor_BackgroundColorRGB = T_BackgroundColor_ColorRGB.Text,
            .GaussianBlur_Sigma = T_GaussianBlur_Sigma.Text, .GaussianBlur_Size = T_GaussianBlur_Size.Text, .GaussianBlur_Threshold = T_GaussianBlur_Threshold.Text,
            .Constrain_Width = T_Constrain_Width.Text, .Constrain_Height = T_Constrain_Height.Text,
            .Crop_Left = T_Crop_Left.Text, .Crop_Top = T_Crop_Top.Text, .Crop_Right = T_Crop_Right.Text, .Crop_Bottom = T_Crop_Bottom.Text,
            .Crop_CropMode = CStr(CBox_Crop_CropMode.SelectedItem),
            .EntropyCrop_ThresholdByte = T_EntropyCrop_ThresholdByte.Text,
            .Flip_Vertically = CB_Flip_Vertically.Checked, .Flip_Both = CB_Flip_Both.Checked,
            .Gamma_Value = T_Gamma_Value.Text,
            .GaussianSharpen_Sigma = T_GaussianSharpen_Sigma.Text, .GaussianSharpen_Size = T_GaussianSharpen_Size.Text, .GaussianSharpen_Threshold = T_GaussianSharpen_Threshold.Text,
            .Halftone_ComicMode = CB_Halftone_ComicMode.Checked,
            .Rotate_Degrees = T_Rotate_Degrees.Text, .RotateBounded_Degrees = T_RotateBounded_Degrees.Text,
            .RoundedCorners_TopLeft = CB_RoundedCorners_TopLeft.Checked, .RoundedCorners_TopRight = CB_RoundedCorners_TopRight.Checked,
            .RoundedCorners_BottomLeft = CB_RoundedCorners_BottomLeft.Checked, .RoundedCorners_BottomRight = CB_RoundedCorners_BottomRight.Checked,
            .RoundedCorners_Radius = T_RoundedCorners_Radius.Text,
            .Saturation_Percentage = T_Saturation_Percentage.Value.ToString(),
            .Tint_TintColorRGB = T_Tint_ColorRGB.Text,
            .Vignette_VignetteColorRGB = T_Vignette_ColorRGB.Text,
            .Quality_Percentage = T_Quality_Percentage.Value.ToString(),
            .Mask_MaskImage = T_Mask_MaskImage.Text, .Mask_Width = T_Mask_Width.Text, .Mask_Height = T_Mask_Height.Text,
            .Mask_X = T_Mask_X.Text, .Mask_Y = T_Mask_Y.Text, .Mask_Opacity = T_Mask_Opacity.Value.ToString(),
            .Overlay_MaskImage = T_Overlay_MaskImage.Text, .Overlay_Width = T_Overlay_Width.Text, .Overlay_Height = T_Overlay_Height.Text,
            .Overlay_X = T_Overlay_X.Text, .Overlay_Y = T_Overlay_Y.Text, .Overlay_Opacity = T_Overlay_Opacity.Value.ToString(),
            .Resolution_Horizontal = T_Resolution_Horizontal.Text, .Resolution_Vertical = T_Resolution_Vertical.Text,
            .Resolution_Unit = CBox_Resolution_Unit.SelectedIndex.ToString(),
            .Pixelate_PixelSize = T_Pixelate_PixelSize.Text, .Pixelate_Width = T_Pixelate_Width.Text, .Pixelate_Height = T_Pixelate_Height.Text,
            .Pixelate_X = T_Pixelate_X.Text, .Pixelate_Y = T_Pixelate_Y.Text,
            .Alpha_Percentage = T_Alpha_Percentage.Value.ToString(),
            .BitDepth_Percentage = T_BitDepth_Value.Text}
    End Function

    Private Shared Sub SelectItem(Box As ComboBox, Item As String)
        If Not String.IsNullOrEmpty(Item) Then Box.SelectedIndex = Box.Items.IndexOf(Item)
    End Sub

#End Region

#Region "Applying the settings"

    ''' <summary>
    ''' Applies the stored settings (row 1 of ImageManipulation.db3) to the image of an image
    ''' uploader row: its image is read as its path type says, and the result is put back into the
    ''' row as bytes, which the upload then sends.
    ''' </summary>
    Public Shared Async Function StartManipulation(ImgUp_Row As DataGridViewImgUpRow) As Task
        Dim Settings As ImageManipulationCls = New SettingModule().TheManipulationSettings_DB
        Dim Source As Byte()
        Select Case ImgUp_Row._ImagePathType
            Case Enums.ImagePathTypeEnum.Local
                Source = FuncCore.PathToBytes(CStr(ImgUp_Row._ImagePath))
            Case Enums.ImagePathTypeEnum.Url
                Using Downloaded As Stream = Await FuncCore.GET_DownloadFileAsStream(CStr(ImgUp_Row._ImagePath), Nothing, Nothing, 5, CancellationToken.None)
                    Source = FuncCore.StreamToBytes(Downloaded)
                End Using
            Case Enums.ImagePathTypeEnum.Stream
                Source = FuncCore.StreamToBytes(CType(ImgUp_Row._ImagePath, Stream))
            Case Else
                Source = CType(ImgUp_Row._ImagePath, Byte())
        End Select
        Dim Result As Byte() = Await Task.Run(Function() Manipulate(Source, Settings))
        ImgUp_Row._ImagePath = Result
        ImgUp_Row._ImagePathType = Enums.ImagePathTypeEnum.Bytes
        ImgUp_Row._IsManipulationApplied = True
    End Function

    ''' <summary>
    ''' ImageProcessor's first use makes its bootstrapper, which looks through every type of every
    ''' library in the program's folder for image formats and loggers; under Mono that search
    ''' overflows the stack in the runtime's type checks. The bootstrapper is therefore made once
    ''' here with what the search would find in this program: ImageProcessor's own five formats
    ''' (the ones it always lists first) and its default logger.
    ''' </summary>
    Private Shared ReadOnly ImageProcessorStarted As New Lazy(Of Boolean)(
        Function()
            Dim BootType As Type = GetType(ImageProcessor.Configuration.ImageProcessorBootstrapper)
            Dim Boot = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(BootType), ImageProcessor.Configuration.ImageProcessorBootstrapper)
            Dim Formats As New List(Of ISupportedImageFormat) From {New BitmapFormat(), New GifFormat(), New JpegFormat(), New PngFormat(), New TiffFormat()}
            BootType.GetProperty("SupportedImageFormats").SetValue(Boot, Formats)
            BootType.GetProperty("NativeBinaryFactory").SetValue(Boot, New ImageProcessor.Configuration.NativeBinaryFactory())
            Boot.SetLogger(New ImageProcessor.Common.Exceptions.DefaultLogger())
            BootType.GetField("Lazy", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).
                SetValue(Nothing, New Lazy(Of ImageProcessor.Configuration.ImageProcessorBootstrapper)(Function() Boot))
            Return True
        End Function)

    ''' <summary>
    ''' The image in Source with each effect that Settings switches on, in the order the settings
    ''' class lists them, encoded in the chosen format (or the image's own when Format is off).
    ''' Track bar settings hold a position from 0 to 10, applied as 0 to 100 percent.
    ''' </summary>
    Friend Shared Function Manipulate(Source As Byte(), Settings As ImageManipulationCls) As Byte()
        Dim Started As Boolean = ImageProcessorStarted.Value
        Using Factory As New ImageFactory(True)
            Factory.Load(Source)
            With Settings
                If .Format Then
                    Select Case .Format_Formats
                        Case 0 : Factory.Format(New BitmapFormat())
                        Case 1 : Factory.Format(New GifFormat())
                        Case 3 : Factory.Format(New PngFormat())
                        Case 4 : Factory.Format(New TiffFormat())
                        Case Else : Factory.Format(New JpegFormat())
                    End Select
                End If
                If .Resize Then Factory.Resize(New Size(ToInt(.Resize_Width, 0), ToInt(.Resize_Height, 0)))
                If .Watermark Then
                    Using Layer As New TextLayer With {
                        .Text = If(Settings.Watermark_Texture, String.Empty),
                        .FontFamily = New FontFamily(If(String.IsNullOrEmpty(Settings.Watermark_FontFamily), FontFamily.GenericSansSerif.Name, Settings.Watermark_FontFamily)),
                        .FontSize = ToInt(Settings.Watermark_FontSize, 48),
                        .FontColor = TextToColor(Settings.Watermark_FontColor, Color.Black),
                        .Position = New Point(ToInt(Settings.Watermark_X, 0), ToInt(Settings.Watermark_Y, 0)),
                        .DropShadow = Settings.Watermark_DropShadow,
                        .Opacity = Percent(Settings.Watermark_Opacity, 100),
                        .RightToLeft = Settings.Watermark_RightToLeft,
                        .Style = If(String.IsNullOrEmpty(Settings.Watermark_FontStyle), FontStyle.Regular, CType([Enum].Parse(GetType(FontStyle), Settings.Watermark_FontStyle), FontStyle)),
                        .Vertical = Settings.Watermark_Vertical}
                        Factory.Watermark(Layer)
                    End Using
                End If
                If .ReplaceColor Then Factory.ReplaceColor(TextToColor(.ReplaceColor_OldColor, Color.White), TextToColor(.ReplaceColor_NewColor, Color.White), Percent(.ReplaceColor_Fuzziness, 0))
                If .Contrast Then Factory.Contrast(Percent(.Contrast_Percentage, 0))
                If .Brightness Then Factory.Brightness(Percent(.Brightness_Percentage, 0))
                If .BackgroundColor Then Factory.BackgroundColor(TextToColor(.BackgroundColor_BackgroundColorRGB, Color.White))
                If .GaussianBlur Then Factory.GaussianBlur(New GaussianLayer(ToInt(.GaussianBlur_Size, 3), ToDouble(.GaussianBlur_Sigma, 1.4), ToInt(.GaussianBlur_Threshold, 0)))
                If .Constrain Then Factory.Constrain(New Size(ToInt(.Constrain_Width, 0), ToInt(.Constrain_Height, 0)))
                If .Crop Then
                    Factory.Crop(New CropLayer(CSng(ToDouble(.Crop_Left, 0)), CSng(ToDouble(.Crop_Top, 0)), CSng(ToDouble(.Crop_Right, 0)), CSng(ToDouble(.Crop_Bottom, 0)),
                                               If(String.IsNullOrEmpty(.Crop_CropMode), CropMode.Pixels, CType([Enum].Parse(GetType(CropMode), .Crop_CropMode), CropMode))))
                End If
                If .EntropyCrop Then Factory.EntropyCrop(CByte(ToInt(.EntropyCrop_ThresholdByte, 128)))
                If .Flip Then Factory.Flip(.Flip_Vertically, .Flip_Both)
                If .Filter AndAlso Not String.IsNullOrEmpty(.Filter_Filters) Then Factory.Filter(FilterByName(.Filter_Filters))
                If .Hue Then Factory.Hue(ToInt(.Hue_Degrees, 0), .Hue_Rotate)
                If .Gamma Then Factory.Gamma(CSng(ToDouble(.Gamma_Value, 2.2)))
                If .GaussianSharpen Then Factory.GaussianSharpen(New GaussianLayer(ToInt(.GaussianSharpen_Size, 3), ToDouble(.GaussianSharpen_Sigma, 1.4), ToInt(.GaussianSharpen_Threshold, 0)))
                If .Halftone Then Factory.Halftone(.Halftone_ComicMode)
                If .Rotate Then Factory.Rotate(CSng(ToDouble(.Rotate_Degrees, 0)))
                If .RotateBounded Then Factory.RotateBounded(CSng(ToDouble(.RotateBounded_Degrees, 0)), False)
                If .RoundedCorners Then
                    Factory.RoundedCorners(New RoundedCornerLayer(ToInt(.RoundedCorners_Radius, 0), .RoundedCorners_TopLeft, .RoundedCorners_TopRight, .RoundedCorners_BottomLeft, .RoundedCorners_BottomRight))
                End If
                If .Saturation Then Factory.Saturation(Percent(.Saturation_Percentage, 0))
                If .Tint Then Factory.Tint(TextToColor(.Tint_TintColorRGB, Color.White))
                If .Vignette Then Factory.Vignette(TextToColor(.Vignette_VignetteColorRGB, Color.Black))
                If .Quality Then Factory.Quality(Percent(.Quality_Percentage, 90))
                If .Mask AndAlso File.Exists(.Mask_MaskImage) Then
                    Using Layer As ImageLayer = ImageLayerOf(.Mask_MaskImage, .Mask_Width, .Mask_Height, .Mask_X, .Mask_Y, .Mask_Opacity)
                        Factory.Mask(Layer)
                    End Using
                End If
                If .Overlay AndAlso File.Exists(.Overlay_MaskImage) Then
                    Using Layer As ImageLayer = ImageLayerOf(.Overlay_MaskImage, .Overlay_Width, .Overlay_Height, .Overlay_X, .Overlay_Y, .Overlay_Opacity)
                        Factory.Overlay(Layer)
                    End Using
                End If
                If .Resolution Then
                    Factory.Resolution(ToInt(.Resolution_Horizontal, 96), ToInt(.Resolution_Vertical, 96), CType(CInt(._Unit_Optional_), PropertyTagResolutionUnit))
                End If
                If .Pixelate Then
                    Dim Width As Integer = ToInt(.Pixelate_Width, 0), Height As Integer = ToInt(.Pixelate_Height, 0)
                    Dim Area As Rectangle? = If(Width > 0 AndAlso Height > 0, New Rectangle(ToInt(.Pixelate_X, 0), ToInt(.Pixelate_Y, 0), Width, Height), CType(Nothing, Rectangle?))
                    Factory.Pixelate(ToInt(.Pixelate_PixelSize, 4), Area)
                End If
                If .Alpha Then Factory.Alpha(Percent(.Alpha_Percentage, 100))
                If .BitDepth Then Factory.BitDepth(ToInt(.BitDepth_Percentage, 32))
            End With
            Using Output As New MemoryStream
                Factory.Save(Output)
                Return Output.ToArray()
            End Using
        End Using
    End Function

    Private Shared Function FilterByName(Name As String) As IMatrixFilter
        Select Case Name
            Case "BlackWhite" : Return MatrixFilters.BlackWhite
            Case "Comic" : Return MatrixFilters.Comic
            Case "Gotham" : Return MatrixFilters.Gotham
            Case "GreyScale" : Return MatrixFilters.GreyScale
            Case "HiSatch" : Return MatrixFilters.HiSatch
            Case "Invert" : Return MatrixFilters.Invert
            Case "Lomograph" : Return MatrixFilters.Lomograph
            Case "LoSatch" : Return MatrixFilters.LoSatch
            Case "Polaroid" : Return MatrixFilters.Polaroid
            Case "Sepia" : Return MatrixFilters.Sepia
            Case Else : Throw New ArgumentException("No filter is named " & Name, NameOf(Name))
        End Select
    End Function

    Private Shared Function ImageLayerOf(ImagePath As String, Width As String, Height As String, X As String, Y As String, Opacity As String) As ImageLayer
        Return New ImageLayer With {
            .Image = FuncCore.BytesToImage(File.ReadAllBytes(ImagePath)),
            .Size = New Size(ToInt(Width, 0), ToInt(Height, 0)),
            .Position = New Point(ToInt(X, 0), ToInt(Y, 0)),
            .Opacity = Percent(Opacity, 100)}
    End Function

    ''' <summary>A colour as the colour boxes show it: "R,G,B".</summary>
    Friend Shared Function ColorToText(C As Color) As String
        Return String.Format(CultureInfo.InvariantCulture, "{0},{1},{2}", C.R, C.G, C.B)
    End Function

    ''' <summary>
    ''' The colour in a colour box: "R,G,B" (or "A,R,G,B"), else an HTML colour or colour name;
    ''' Fallback when the box is empty.
    ''' </summary>
    Friend Shared Function TextToColor(Text As String, Fallback As Color) As Color
        If String.IsNullOrWhiteSpace(Text) Then Return Fallback
        Dim Parts As String() = Text.Split(","c)
        Select Case Parts.Length
            Case 3 : Return Color.FromArgb(CInt(Parts(0).Trim()), CInt(Parts(1).Trim()), CInt(Parts(2).Trim()))
            Case 4 : Return Color.FromArgb(CInt(Parts(0).Trim()), CInt(Parts(1).Trim()), CInt(Parts(2).Trim()), CInt(Parts(3).Trim()))
            Case Else : Return ColorTranslator.FromHtml(Text.Trim())
        End Select
    End Function

    ''' <summary>A number stored as text; Fallback when blank or not a number.</summary>
    Friend Shared Function ToInt(Text As String, Fallback As Integer) As Integer
        Dim Value As Double
        If Double.TryParse(Text, NumberStyles.Float, CultureInfo.InvariantCulture, Value) Then Return CInt(Math.Round(Value))
        Return Fallback
    End Function

    Private Shared Function ToDouble(Text As String, Fallback As Double) As Double
        Dim Value As Double
        If Double.TryParse(Text, NumberStyles.Float, CultureInfo.InvariantCulture, Value) Then Return Value
        Return Fallback
    End Function

    ''' <summary>A track bar position (0 to 10) as a percentage (0 to 100); Fallback when blank.</summary>
    Private Shared Function Percent(Text As String, Fallback As Integer) As Integer
        If String.IsNullOrWhiteSpace(Text) Then Return Fallback
        Return ToInt(Text, Fallback \ 10) * 10
    End Function

#End Region

End Class
