' A colour combo whose button state follows the mouse over comboButtonRect, with a drop-down
' palette, picColorView, that holds a default-colour box, 48 standard swatches and a box that
' opens the system colour dialog. A press inside the palette records the swatch in SelectedBox,
' and the release calls ShowColor only if it lands on that same swatch. ShowColor stores the
' choice in ThisColor, hides the palette and raises Click. While the palette is visible it holds
' mouse capture, so a press outside it closes it instead of reaching other controls.
Imports HtmlEditor.Dialogs

Namespace ColorPickers
<System.ComponentModel.DefaultEvent("Click")> Partial Friend Class ColorPicker
    Inherits System.Windows.Forms.UserControl

    'Array to keep the information of standard colors
    'which will store information related to every color 
    'available in the standard color palette

    Private Structure Swatch
        Public SwatchColor As Color
        Public Bounds As Rectangle
    End Structure
    ''' <summary>
    ''' Indexed by box number: 1 is the default-colour box, 2 to 49 are the standard colours, and 50
    ''' is the more-colours box. DrawStandardColorBox and ShowColor both use this numbering.
    ''' </summary>
    Private swatches() As Swatch

    'Rectangle to keep the dropdown dimension
    Private dropDownRect As Rectangle
    Private colorBoxRect As Rectangle
    'Rectangle to keep the Combo Button dimension
    Private comboButtonRect As Rectangle
    ''' <summary>
    ''' Normal, Hot or Pressed, set from the mouse position and the left button over
    ''' comboButtonRect.
    ''' </summary>
    Private comboState As System.Windows.Forms.VisualStyles.ComboBoxState

    ''' <summary>
    ''' Swatch index that a left press in the palette takes as its target; -1 means no swatch.
    ''' </summary>
    Private SelectedBoxButton As Integer
    ''' <summary>
    ''' Swatch pressed and not yet released, or -1. It is kept until mouse up so that a release
    ''' elsewhere cancels the pick.
    ''' </summary>
    Private SelectedBox As Integer

    Private defaultCaptionText As String
    Private moreColorsCaptionText As String

    'Back storage to keep the color selected by the user
    Private ThisColor As Color

    ''' <summary>
    ''' Colour offered by box 1. It is copied into that swatch each time the box is drawn.
    ''' </summary>
    Private defaultColorValue As Color
    ''' <summary>
    ''' Holds the standard colours as consecutive 8-character numbers, one per swatch from 2 to 49,
    ''' read with Mid and CInt and converted by ColorTranslator.FromOle.
    ''' </summary>
    Private ReadOnly COLOR_STRINGS As String


    'Delegate fired when a color is selected from the combo
    Public Delegate Sub ColorSelectedHandler(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Raised from ShowColor only after a colour has been chosen. The DefaultEvent attribute makes
    ''' it the designer's default event.
    ''' </summary>
    Public Event Click As ColorSelectedHandler

    '-------------------------------------------------------
    'Standard Overrides (Keystrokes, Mouse Click and Click)
    '-------------------------------------------------------
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.Focus()

        ' A left press on the combo button shows the pressed state and, if the palette is open,
        ' drops its capture and closes it.
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso _
            comboButtonRect.Contains(e.X, e.Y) Then
            comboState = System.Windows.Forms.VisualStyles.ComboBoxState.Pressed
            Me.Invalidate()

            If picColorView.Visible = True Then
                'Release Mouse Capture
                picColorView.Capture = False
                'Hide the standard palette view
                picColorView.Visible = False
            End If
        End If

    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Example: hovering over the button with no mouse button down gives Hot, holding the left
        ' button gives Pressed, and anywhere else gives Normal. The control repaints on every
        ' move.
        If comboButtonRect.Contains(e.X, e.Y) Then
            If System.Windows.Forms.Control.MouseButtons = Windows.Forms.MouseButtons.Left Then
                comboState = System.Windows.Forms.VisualStyles.ComboBoxState.Pressed
            Else
                comboState = System.Windows.Forms.VisualStyles.ComboBoxState.Hot
            End If
        Else
            comboState = System.Windows.Forms.VisualStyles.ComboBoxState.Normal
        End If

        Me.Invalidate()

    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)
        comboState = System.Windows.Forms.VisualStyles.ComboBoxState.Normal
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
        Me.Invalidate()
    End Sub

    '-------------------------------------------------------
    'Events related to the color picker subcontrol
    '-------------------------------------------------------
    Private Sub picColorView_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picColorView.MouseDown
        ' Coordinates are relative to picColorView. With capture held, a press outside the palette
        ' arrives here out of range and closes it instead of picking.
        If e.X < 0 Or e.X > picColorView.Width Or e.Y < 0 Or e.Y > picColorView.Height Then
            If picColorView.Visible = True Then
                '
                'Release Mouse Capture
                picColorView.Capture = False

                'Hide the standard palette view
                picColorView.Visible = False
            End If
        Else
            ' A left press on a swatch only marks it as pressed; the pick happens on release.
            If e.Button = Windows.Forms.MouseButtons.Left AndAlso _
                SelectedBoxButton <> -1 Then

                SelectedBox = SelectedBoxButton

                picColorView.Invalidate()

            End If
        End If
    End Sub

    Private Sub picColorView_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picColorView.MouseLeave
        ' Capture is taken back while the palette shows, so the next press outside it still
        ' reaches picColorView_MouseDown.
        If picColorView.Visible = True And Not picColorView.Capture Then
            picColorView.Capture = True
        End If
    End Sub

    Private Sub picColorView_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picColorView.MouseUp
        If SelectedBox <> -1 Then
            ' Example: press on swatch 5, drag to swatch 6 and release. The bounds test fails, no
            ' colour is taken, and SelectedBox is still reset.
            If swatches(SelectedBox).Bounds.Contains(e.Location) Then
                ShowColor(SelectedBox)
            End If

            SelectedBox = -1

            picColorView.Invalidate()

        End If
        If picColorView.Visible = True And Not picColorView.Capture Then
            picColorView.Capture = True
        End If
    End Sub

    ''' <summary>
    ''' boxState picks the border: 1 gives a raised border, 2 a sunken one, and any other value
    ''' none.
    ''' </summary>
    Private Sub DrawStandardColorBox(ByVal canvas As Graphics, ByRef boxIndex As Integer, ByRef boxState As Integer)

        Dim Format0 As StringFormat

        'Make sure that every rectangle is filled
        'with a know color, to avoid rare distortion
        'with every resizing operation
        canvas.FillRectangle(New SolidBrush(SystemColors.Control), swatches(boxIndex).Bounds)


        Select Case boxIndex

            ' Box 1 takes defaultColorValue on every draw, so a new DefaultColor appears at the
            ' next palette paint and picking box 1 returns it.
            Case 1

                'The default color btn is like nothing else, so we
                'handle it in a special way
                swatches(1).SwatchColor = defaultColorValue

                Select Case boxState

                    Case 1
                        'hoover activity
                        ControlPaint.DrawBorder3D(canvas, swatches(boxIndex).Bounds, Border3DStyle.RaisedInner, Border3DSide.All)
                    Case 2
                        'click activity
                        ControlPaint.DrawBorder3D(canvas, swatches(boxIndex).Bounds, Border3DStyle.SunkenOuter, Border3DSide.All)

                End Select

                ' A 12 by 12 square sits 5 pixels in from the corner. The outline is given as 11
                ' by 11 because DrawRectangle covers one pixel more than its size, so it traces
                ' the same 12 pixels.
                canvas.FillRectangle(New SolidBrush(CType(swatches(boxIndex).SwatchColor, Color)), CType(swatches(boxIndex).Bounds.X + 5, Integer), CType(swatches(boxIndex).Bounds.Y + 5, Integer), 12, 12)
                canvas.DrawRectangle(New Pen(SystemColors.GrayText), swatches(boxIndex).Bounds.X + 5, swatches(boxIndex).Bounds.Y + 5, 11, 11)

                Format0 = New StringFormat(StringFormatFlags.NoWrap)
                Format0.Alignment = StringAlignment.Center
                Format0.LineAlignment = StringAlignment.Center

                ' The caption area starts 17 pixels in, right of the colour square, with 3 pixels
                ' of inset at top and bottom and 2 at the right. NoWrap keeps the caption on one
                ' line.
                canvas.DrawString(defaultCaptionText, New Font("Arial", 8.5!), Brushes.Black, CType(Rectangle.FromLTRB(swatches(boxIndex).Bounds.Left + 5 + 12, swatches(boxIndex).Bounds.Top + 3, swatches(boxIndex).Bounds.Right - 2, swatches(boxIndex).Bounds.Bottom - 3), System.Drawing.RectangleF), Format0)
                Format0.Dispose()

            Case 2 To 49

                ' Swatch i reads characters (i-2)*8+1 to (i-2)*8+8. Box 2 uses characters 1 to 8
                ' and box 49 uses 377 to 384, so COLOR_STRINGS must hold at least 384 characters.
                swatches(boxIndex).SwatchColor = ColorTranslator.FromOle(CInt(Mid(COLOR_STRINGS, ((boxIndex - 2) * 8) + 1, 8)))

                Select Case boxState

                    Case 1
                        'hoover activity
                        ControlPaint.DrawBorder3D(canvas, swatches(boxIndex).Bounds, Border3DStyle.RaisedInner, Border3DSide.All)
                    Case 2
                        'click activity
                        ControlPaint.DrawBorder3D(canvas, swatches(boxIndex).Bounds, Border3DStyle.SunkenOuter, Border3DSide.All)

                End Select

                ' Example: with 18 by 18 bounds, a 13 by 13 fill starts 2 pixels in. The outline
                ' of the same size reaches one pixel further right and down.
                canvas.FillRectangle(New SolidBrush(swatches(boxIndex).SwatchColor), CType(swatches(boxIndex).Bounds.X + 2, Integer), _
                                         CType(swatches(boxIndex).Bounds.Y + 2, Integer), CType(swatches(boxIndex).Bounds.Width - 5, Integer), _
                                         CType(swatches(boxIndex).Bounds.Height - 5, Integer))
                canvas.DrawRectangle(New Pen(SystemColors.GrayText), swatches(boxIndex).Bounds.X + 2, _
                                         swatches(boxIndex).Bounds.Y + 2, CType(swatches(boxIndex).Bounds.Width - 5, Integer), _
                                         CType(swatches(boxIndex).Bounds.Height - 5, Integer))

            Case 50

                Select Case boxState

                    Case 1
                        'hoover activity
                        ControlPaint.DrawBorder3D(canvas, swatches(boxIndex).Bounds, Border3DStyle.RaisedInner, Border3DSide.All)
                    Case 2
                        'click activity
                        ControlPaint.DrawBorder3D(canvas, swatches(boxIndex).Bounds, Border3DStyle.SunkenOuter, Border3DSide.All)

                End Select

                Format0 = New StringFormat(StringFormatFlags.NoWrap)
                Format0.Alignment = StringAlignment.Center
                Format0.LineAlignment = StringAlignment.Center

                ' Box 50 has no colour of its own; its caption is centred over the whole box.
                canvas.DrawString(moreColorsCaptionText, New Font("Arial", 8.5!), Brushes.Black, CType(swatches(boxIndex).Bounds, System.Drawing.RectangleF), Format0)
                Format0.Dispose()

        End Select

    End Sub

    Private Sub ShowColor(ByRef boxIndex As Short)
        ' Indices outside 1 to 50 change nothing and raise no event.
        Select Case boxIndex

            ' Boxes 1 to 49 take their swatch colour at once and then close the palette.
            Case 1 To 49

                ThisColor = swatches(boxIndex).SwatchColor

                Me.Invalidate()

                'Release Mouse Capture
                picColorView.Capture = False
                'Hide the standard palette view
                picColorView.Visible = False

                RaiseEvent Click(Me, New System.EventArgs)


            ' The palette is closed before the modal dialog opens, and the dialog starts on the
            ' current colour.
            Case 50

                'Release Mouse Capture
                picColorView.Capture = False
                'Hide the standard palette view
                picColorView.Visible = False

                'Try to activate the standard Windows color picker
                dlgColorPicker.Color = ThisColor
                dlgColorPicker.FullOpen = True

                ' Only an OK result changes the colour and raises Click, so Cancel leaves both
                ' untouched.
                If dlgColorPicker.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    ThisColor = dlgColorPicker.Color
                    Me.Invalidate()
                    RaiseEvent Click(Me, New System.EventArgs)

                End If

        End Select
    End Sub

    Public Property DefaultColor() As Color
        Get
            Return defaultColorValue
        End Get
        Set(ByVal value As Color)
            ' No repaint here; the new value shows when box 1 is next drawn.
            defaultColorValue = value
        End Set
    End Property

    Public Property Color() As Color
        Get
            Return ThisColor
        End Get
        Set(ByVal value As Color)
            ' Setting the colour from code repaints the control but raises no Click.
            ThisColor = value
            Me.Invalidate()
        End Set
    End Property

    Public Property DefaultCaption() As String
        Get
            Return defaultCaptionText
        End Get
        Set(ByVal value As String)
            ' Text drawn in box 1, beside its colour square.
            defaultCaptionText = value
        End Set
    End Property

    Public Property MoreColorsCaption() As String
        Get
            Return moreColorsCaptionText
        End Get
        Set(ByVal value As String)
            ' Text drawn centred in box 50.
            moreColorsCaptionText = value
        End Set
    End Property

End Class
End Namespace
