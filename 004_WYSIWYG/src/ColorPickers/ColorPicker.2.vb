Namespace ColorPickers
Partial Friend Class ColorPicker

    Private Const SwatchSize As Integer = 18
    Private Const ButtonHeight As Integer = 22
    Private Const PaletteMargin As Integer = 4
    ''' <summary>
    ''' Set when the palette closes while the left button is down, so the release of that press
    ''' does not open it again.
    ''' </summary>
    Private paletteClosedOnPress As Boolean

    Public Sub New()
        InitializeComponent()
        ' 48 palette colours, eight decimal digits of OLE colour each (8 columns by 6 rows).
        COLOR_STRINGS = "000000000001320900013107000130560669772808388608100401150335544300000128000263670003289600032768084213761671168010053222084215040000025500039423000523770672389113421619167378430838873609868950167119350005247900065535000652801677696016763904066978811263225613408767100794871009254313434828167771641676405716751052167772151480422314150650144808851579416016777200167754081644311016119285"
        SelectedBox = -1
        SelectedBoxButton = -1
        defaultCaptionText = "Automatic"
        moreColorsCaptionText = "More Colors..."
        defaultColorValue = Color.Transparent
        ThisColor = Color.Transparent

        ' Slot 1 is the default-colour button on top, 2 to 49 the colour grid, 50 the "more
        ' colours" button below.
        Dim paletteWidth As Integer = PaletteMargin * 2 + SwatchSize * 8
        ReDim swatches(50)
        swatches(1).Bounds = New Rectangle(PaletteMargin, PaletteMargin, SwatchSize * 8, ButtonHeight)
        For index As Integer = 2 To 49
            Dim column As Integer = (index - 2) Mod 8
            Dim row As Integer = (index - 2) \ 8
            swatches(index).Bounds = New Rectangle(PaletteMargin + column * SwatchSize, PaletteMargin * 2 + ButtonHeight + row * SwatchSize, SwatchSize, SwatchSize)
        Next
        swatches(50).Bounds = New Rectangle(PaletteMargin, PaletteMargin * 3 + ButtonHeight + SwatchSize * 6, SwatchSize * 8, ButtonHeight)
        picColorView.Size = New Size(paletteWidth, swatches(50).Bounds.Bottom + PaletteMargin)
        picColorView.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        comboButtonRect = New Rectangle(Width - 18, 0, 18, Height)
        dropDownRect = New Rectangle(0, 0, Width, Height)
        colorBoxRect = New Rectangle(4, 4, Width - 26, Height - 9)
    End Sub

    ''' <summary>
    ''' Draws the combo: the chosen colour (or the default caption) and the drop-down button.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        e.Graphics.FillRectangle(SystemBrushes.Window, dropDownRect)
        ControlPaint.DrawBorder3D(e.Graphics, dropDownRect, Border3DStyle.SunkenOuter)
        If ThisColor = defaultColorValue Then
            TextRenderer.DrawText(e.Graphics, defaultCaptionText, Font, colorBoxRect, ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
        Else
            Using brush As New SolidBrush(ThisColor)
                e.Graphics.FillRectangle(brush, colorBoxRect)
            End Using
            e.Graphics.DrawRectangle(SystemPens.GrayText, colorBoxRect)
        End If
        If Focused Then ControlPaint.DrawFocusRectangle(e.Graphics, Rectangle.Inflate(colorBoxRect, 2, 2))
        If ComboBoxRenderer.IsSupported Then
            ComboBoxRenderer.DrawDropDownButton(e.Graphics, comboButtonRect, comboState)
        Else
            ControlPaint.DrawComboButton(e.Graphics, comboButtonRect, If(comboState = System.Windows.Forms.VisualStyles.ComboBoxState.Pressed, ButtonState.Pushed, ButtonState.Normal))
        End If
    End Sub

    ''' <summary>
    ''' A left click on the combo opens the palette below it, on top of the form.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        comboState = System.Windows.Forms.VisualStyles.ComboBoxState.Normal
        Invalidate()
        If paletteClosedOnPress Then
            paletteClosedOnPress = False
            Return
        End If
        If e.Button <> MouseButtons.Left OrElse picColorView.Visible OrElse FindForm() Is Nothing Then Return
        Dim host As Form = FindForm()
        picColorView.Parent = host
        picColorView.Location = host.PointToClient(PointToScreen(New Point(0, Height)))
        picColorView.BringToFront()
        SelectedBox = -1
        SelectedBoxButton = -1
        picColorView.Visible = True
        picColorView.Capture = True
    End Sub

    Private Sub picColorView_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles picColorView.VisibleChanged
        If Not picColorView.Visible Then
            paletteClosedOnPress = (Control.MouseButtons And MouseButtons.Left) = MouseButtons.Left
        End If
    End Sub

    ''' <summary>
    ''' Tracks the swatch under the pointer (SelectedBoxButton) and repaints when it changes.
    ''' </summary>
    Private Sub picColorView_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picColorView.MouseMove
        Dim hovered As Integer = -1
        For index As Integer = 1 To 50
            If swatches(index).Bounds.Contains(e.Location) Then
                hovered = index
                Exit For
            End If
        Next
        If hovered <> SelectedBoxButton Then
            SelectedBoxButton = hovered
            picColorView.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' Paints every swatch: pressed (2) for the one the button went down on, hover (1) for the
    ''' one under the pointer.
    ''' </summary>
    Private Sub picColorView_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picColorView.Paint
        For index As Integer = 1 To 50
            Dim state As Integer = If(index = SelectedBox, 2, If(index = SelectedBoxButton, 1, 0))
            DrawStandardColorBox(e.Graphics, index, state)
        Next
    End Sub

End Class
End Namespace
