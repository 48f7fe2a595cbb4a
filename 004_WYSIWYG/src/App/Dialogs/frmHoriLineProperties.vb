' A dialog that shows and edits the width, height, alignment, colour and shading of the element
' held in the editor's ClickElement. SetHtmlEditor must be called before the form loads, because
' Load reads captions and every starting value through that editor. Load fills the controls and
' keeps the read values in the fields. The OK handler writes the control values back and compares
' them with those fields to decide whether to mark the editor changed.
Imports WYSIWYG.HtmlEditorControl

Namespace App.Dialogs
Friend Class frmHoriLineProperties
    ''' <summary>
    ''' Set only by SetHtmlEditor. Load and OK both dereference it, so showing the dialog without it
    ''' fails on the first caption.
    ''' </summary>
    Private htmlEditor As MstHtmlEditor
    ''' <summary>
    ''' These fields hold what Load read. OK compares against them, so they must not be changed
    ''' between the two.
    ''' </summary>
    Private sWidth As String
    Private sHeight As String
    Private sAlign As String
    Private sColor As Color
    Private bSolidLine As Boolean

    Public Sub New()
        InitializeComponent()
        ' OK is wired here rather than with Handles, so the constructor attaches exactly one click
        ' handler.
        AddHandler btnOK.Click, AddressOf btnOK_Click
    End Sub
    
    Public Sub SetHtmlEditor(editor As MstHtmlEditor)
        htmlEditor = editor
    End Sub

    Private Sub frmHoriLineProperties_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Each caption is fetched with a section name, a key and an English fallback, and passed
        ' the editor's LanguageConfig. The "Width" and "Height" labels get a colon appended after
        ' lookup.
        Me.Text = Global.HtmlEditor.Dialogs.NativeIni.smethod_0("HorizontalLinePropertiesDlg", "Caption", "Horizontal Line Properties", htmlEditor.LanguageConfig)
        lblSize.Text = Global.HtmlEditor.Dialogs.NativeIni.smethod_0("HorizontalLinePropertiesDlg", "lblSize", "Size", htmlEditor.LanguageConfig)
        lblWidth.Text = Global.HtmlEditor.Dialogs.NativeIni.smethod_0("HorizontalLinePropertiesDlg", "lblWidth", "Width", htmlEditor.LanguageConfig) & ":"
        optPercentOfWindow.Text = Global.HtmlEditor.Dialogs.NativeIni.smethod_0("HorizontalLinePropertiesDlg", "optPercentOfWindow", "Percent of window", htmlEditor.LanguageConfig)
        optPixels.Text = Global.HtmlEditor.Dialogs.NativeIni.smethod_0("HorizontalLinePropertiesDlg", "optPixels", "Pixels", htmlEditor.LanguageConfig)
        lblHeight.Text = Global.HtmlEditor.Dialogs.NativeIni.smethod_0("HorizontalLinePropertiesDlg", "lblHeight", "Height", htmlEditor.LanguageConfig) & ":"
        lblPixels.Text = Global.HtmlEditor.Dialogs.NativeIni.smethod_0("HorizontalLinePropertiesDlg", "lblPixels", "Pixels", htmlEditor.LanguageConfig)
        lblAlignment.Text = Global.HtmlEditor.Dialogs.NativeIni.smethod_0("HorizontalLinePropertiesDlg", "lblAlignment", "Alignment", htmlEditor.LanguageConfig)
        optLeft.Text = Global.HtmlEditor.Dialogs.NativeIni.smethod_0("HorizontalLinePropertiesDlg", "optLeft", "Left", htmlEditor.LanguageConfig)
        optCenter.Text = Global.HtmlEditor.Dialogs.NativeIni.smethod_0("HorizontalLinePropertiesDlg", "optCenter", "Center", htmlEditor.LanguageConfig)
        optRight.Text = Global.HtmlEditor.Dialogs.NativeIni.smethod_0("HorizontalLinePropertiesDlg", "optRight", "Right", htmlEditor.LanguageConfig)
        lblColor.Text = Global.HtmlEditor.Dialogs.NativeIni.smethod_0("HorizontalLinePropertiesDlg", "lblColor", "Color", htmlEditor.LanguageConfig)
        chkSolidLine.Text = Global.HtmlEditor.Dialogs.NativeIni.smethod_0("HorizontalLinePropertiesDlg", "chkSolidLine", "Solid line(no shading)", htmlEditor.LanguageConfig)
        btnOK.Text = Global.HtmlEditor.Dialogs.NativeIni.smethod_0("HorizontalLinePropertiesDlg", "btnOK", "OK", htmlEditor.LanguageConfig)
        btnCancel.Text = Global.HtmlEditor.Dialogs.NativeIni.smethod_0("HorizontalLinePropertiesDlg", "btnCancel", "Cancel", htmlEditor.LanguageConfig)
        clrLine.DefaultCaption = Global.HtmlEditor.Dialogs.NativeIni.smethod_0("ToolTipText", "btnAutomatic", "Automatic", htmlEditor.LanguageConfig)
        clrLine.MoreColorsCaption = Global.HtmlEditor.Dialogs.NativeIni.smethod_0("ToolTipText", "btnMoreColors", "More Colors...", htmlEditor.LanguageConfig)
        ' Transparent is the picker's "Automatic" choice; OK treats that colour as having no
        ' colour attribute.
        clrLine.DefaultColor = Color.Transparent
        
        ' A width found in the inline style takes precedence over the width attribute, and the
        ' same order is used for height.
        Dim sStyle As String = htmlEditor.ClickElement.Style
        If htmlEditor.method_29(sStyle, "width", App.Core.EditorStyleMode.Normal) Then
            sWidth = htmlEditor.method_31(sStyle, "width", App.Core.EditorStyleMode.Normal)
        Else
            sWidth = htmlEditor.ClickElement.GetAttribute("width")
        End If
        If sWidth = "" Then
            numWidth.Text = 100
            optPercentOfWindow.Checked = True
        Else
            ' For example, "50%" shows 50 with Percent of window selected, while "200px" passes
            ' through Val to 200 and selects Pixels.
            If sWidth.Contains("%") Then
                numWidth.Text = sWidth.Replace("%", "")
                optPercentOfWindow.Checked = True
            Else
                sWidth = Val(sWidth)
                numWidth.Text = sWidth
                optPixels.Checked = True
            End If
        End If
        
        If htmlEditor.method_29(sStyle, "height", App.Core.EditorStyleMode.Normal) Then
            sHeight = htmlEditor.method_31(sStyle, "height", App.Core.EditorStyleMode.Normal)
        Else
            sHeight = htmlEditor.ClickElement.GetAttribute("size")
        End If
        ' With no height the box shows 2. Unlike width, a percent height keeps its "%" sign in the
        ' box text.
        If sHeight = "" Then
            numHeight.Text = 2
        Else
            If Not sHeight.Contains("%") Then
                sHeight = Val(sHeight)
            End If
            numHeight.Text = sHeight
        End If
        
        sAlign = htmlEditor.ClickElement.GetAttribute("align")
        ' An empty or unrecognised align value selects Center.
        If sAlign = "" Then
            optCenter.Checked = True
        Else
            Select Case sAlign.ToLower
                Case "left"
                    optLeft.Checked = True
                Case "right"
                    optRight.Checked = True
                Case Else
                    optCenter.Checked = True
            End Select
        End If
        ' Lowercased so OK can compare it with its lowercase "left", "right" or "center".
        sAlign = sAlign.ToLower
        
        Dim sColorHoriLine As String = htmlEditor.ClickElement.GetAttribute("color")
        If sColorHoriLine = "" Then
            clrLine.Color = Color.Transparent
        Else
            ' ColorTranslator.FromHtml accepts names such as "red" as well as "#RRGGBB" forms.
            clrLine.Color = ColorTranslator.FromHtml(sColorHoriLine)
        End If
        sColor = clrLine.Color

        Dim sNoShade As String = htmlEditor.ClickElement.GetAttribute("noshade")
        If CBool(sNoShade) Then
            chkSolidLine.Checked = True
        Else
            chkSolidLine.Checked = False
        End If
        bSolidLine = chkSolidLine.Checked
        
        ' Cleared after all controls are filled, so only the OK handler's comparison can set the
        ' flag afterwards.
        htmlEditor.IsChanged = False
    End Sub
    
    ''' <summary>
    ''' Writes the choices back onto the line: a width or height held in its style is updated there,
    ''' otherwise the width and size attributes. The editor is marked changed only if a value
    ''' differs from what Load read.
    ''' </summary>
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs)
        Dim element As Object = htmlEditor.ClickElement
        Dim sStyle As String = element.Style
        Dim changed As Boolean = False

        ' The percent suffix comes from the option button. A pixel width is written bare as an
        ' attribute, and with "px" only when it goes into the style.
        Dim newWidth As String = numWidth.Text.Trim & If(optPercentOfWindow.Checked, "%", "")
        If htmlEditor.method_29(sStyle, "width", App.Core.EditorStyleMode.Normal) Then
            ' The edited style string is kept in sStyle and written back once, at the end, after
            ' the height has also been applied to it.
            sStyle = htmlEditor.SetStyleProperty(sStyle, "width", If(optPixels.Checked, newWidth & "px", newWidth), App.Core.EditorStyleMode.Normal)
        Else
            element.SetAttribute("width", newWidth)
        End If
        ' Load showed no width as 100 percent and cut pixel widths to their number.
        If newWidth <> If(sWidth = "", "100%", sWidth) Then changed = True

        Dim newHeight As String = numHeight.Text.Trim
        If htmlEditor.method_29(sStyle, "height", App.Core.EditorStyleMode.Normal) Then
            ' For example, an entered "3" becomes "3px" in the style, while "25%" is written
            ' unchanged.
            sStyle = htmlEditor.SetStyleProperty(sStyle, "height", If(newHeight.Contains("%"), newHeight, newHeight & "px"), App.Core.EditorStyleMode.Normal)
        Else
            element.SetAttribute("size", newHeight)
        End If
        If newHeight <> If(sHeight = "", "2", sHeight) Then changed = True

        ' Alignment is always written as an attribute, even if none existed before.
        Dim newAlign As String = If(optLeft.Checked, "left", If(optRight.Checked, "right", "center"))
        element.SetAttribute("align", newAlign)
        If newAlign <> sAlign Then changed = True

        ' The picker's DefaultColor (Transparent, "Automatic") means no colour attribute.
        If clrLine.Color = clrLine.DefaultColor Then
            htmlEditor.RemoveAttribute(element, "color")
        Else
            element.SetAttribute("color", ColorTranslator.ToHtml(clrLine.Color))
        End If
        ' Compared with the colour Load set on the picker, not the raw attribute text, so a colour
        ' written in a different form still counts as unchanged.
        If clrLine.Color <> sColor Then changed = True

        If chkSolidLine.Checked Then
            element.SetAttribute("noshade", "noshade")
        Else
            htmlEditor.RemoveAttribute(element, "noshade")
        End If
        If chkSolidLine.Checked <> bSolidLine Then changed = True

        ' Assigned even when no style property was touched. In that case this writes back the same
        ' string that was read.
        element.Style = sStyle
        ' The flag is only ever raised here and never cleared, so a Cancel or an unchanged OK
        ' leaves it as Load left it.
        If changed Then htmlEditor.IsChanged = True
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        ' Closes without touching the element; DialogResult is not set here.
        Me.Close()
    End Sub
End Class
End Namespace
