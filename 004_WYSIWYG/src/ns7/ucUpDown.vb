' Implements a numeric spin control made of a text box and up and down buttons drawn in two
' picture boxes. Pressing a button starts a 150 ms timer, and each tick steps the value through
' OnUp or OnDown. A release before any tick steps once instead, and _autoRepeated tells the two
' cases apart. Mouse handlers keep per-button ButtonState fields, which the Paint handlers map to
' visual-style spin elements. Value, Text, Maximum and Minimum share _curValue, _minValue and
' _maxValue, and a key filter limits typing to signed decimals when NumericOnly is set.
Imports System.Windows.Forms.VisualStyles
Imports System.Text.RegularExpressions

Namespace ns7
Partial Friend Class ucUpDown

    Private Enum SpinButton As Integer
        None = 0
        Up = 1
        Down = 2
    End Enum
    ''' <summary>
    ''' Last value accepted through Value or a parsable Text; the Value getter falls back to it when
    ''' the text holds no leading number.
    ''' </summary>
    Private _curValue As Decimal = 0
    Private _maxValue As Decimal = 100
    Private _minValue As Decimal = 0
    ''' <summary>
    ''' Starts at 0; the Increment setter ignores negative values, so it can only become zero or
    ''' positive.
    ''' </summary>
    Private _increment As Decimal = 0
    Private _numericOnly As Boolean = False
    ''' <summary>
    ''' Set by every timer tick and cleared on mouse down, so MouseUp knows whether holding the
    ''' button already produced steps.
    ''' </summary>
    Private _autoRepeated As Boolean = False
    ''' <summary>
    ''' Read by the timer tick to choose the step direction; MouseEnter sets it and MouseLeave
    ''' clears it to None, which makes later ticks do nothing.
    ''' </summary>
    Private _activeButton As SpinButton = SpinButton.None
    ''' <summary>
    ''' Checked is used as the hover state and is painted with the Hot spin element.
    ''' </summary>
    Private _upState As ButtonState = ButtonState.Normal
    Private _downState As ButtonState = ButtonState.Normal

    Public Delegate Sub ValueChangedHandler(ByVal sender As Object, ByVal e As System.EventArgs)

    Public Event ValueChanged As ValueChangedHandler

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        txtValue.Text = 0I
        ' Since the timer is enabled at mouse down, this interval is both the delay before the
        ' first repeat and the repeat rate.
        tmrUpDown.Interval = 150
    End Sub

    Private Sub ucUpDown_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Stops the timer so that no tick runs against a disposed control.
        tmrUpDown.Enabled = False
    End Sub

#Region "UpButton"

    ''' <summary>
    ''' Only the left button arms the timer; resetting _autoRepeated here makes a quick click count
    ''' as one step when it is released.
    ''' </summary>
    Private Sub PicUp_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicUp.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Left Then

            _activeButton = SpinButton.Up
            _upState = ButtonState.Pushed
            PicUp.Refresh()

            _autoRepeated = False

            tmrUpDown.Enabled = True

        End If

    End Sub

    Private Sub PicUp_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicUp.MouseEnter

        _activeButton = SpinButton.Up
        _upState = ButtonState.Checked
        PicUp.BringToFront()
        PicUp.Refresh()

    End Sub

    Private Sub PicUp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicUp.MouseLeave

        _activeButton = SpinButton.None
        _upState = ButtonState.Normal
        PicUp.Refresh()

    End Sub

    Private Sub PicUp_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicUp.MouseUp

        tmrUpDown.Enabled = False

        ' Example: a press held about 400 ms gets ticks near 150 and 300 ms, so two steps and none
        ' on release; a press released after 100 ms gets no tick, so this single step runs.
        If e.Button = Windows.Forms.MouseButtons.Left AndAlso Not _autoRepeated Then

            OnUp()

        End If

        ' The release point is in button coordinates and may lie outside it, so the button returns
        ' to hover only when the pointer is still over it.
        If e.X >= 0 And e.X <= PicUp.Width And e.Y >= 0 And e.Y <= PicUp.Height Then

            _upState = ButtonState.Checked

        Else

            _upState = ButtonState.Normal

        End If

        PicUp.Refresh()

    End Sub

    Private Sub PicUp_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicUp.Paint

        If VisualStyleRenderer.IsSupported Then

            Dim vsr As VisualStyleRenderer
            Dim vse As VisualStyleElement
            ' Pushed maps to Pressed, Normal to Normal, and every other state, including the
            ' Checked hover state, to Hot.
            Select Case _upState

                Case ButtonState.Normal
                    vse = VisualStyleElement.Spin.Up.Normal

                Case ButtonState.Pushed
                    vse = VisualStyleElement.Spin.Up.Pressed

                Case Else
                    vse = VisualStyleElement.Spin.Up.Hot

            End Select

            vsr = New VisualStyleRenderer(vse)
            vsr.DrawBackground(e.Graphics, PicUp.ClientRectangle)

        Else

            ' Without visual styles, DrawScrollButton draws the arrow from the raw ButtonState.
            DrawScrollButton(e.Graphics, ScrollButton.Up, _upState, PicUp.ClientRectangle)

        End If

    End Sub

#End Region

#Region "DownButton"

    ''' <summary>
    ''' Mirrors PicUp_Click for the down direction and shares the same timer and _autoRepeated flag.
    ''' </summary>
    Private Sub PicDown_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicDown.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Left Then

            _activeButton = SpinButton.Down
            _downState = ButtonState.Pushed
            PicDown.Refresh()

            _autoRepeated = False

            tmrUpDown.Enabled = True

        End If

    End Sub

    Private Sub PicDown_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicDown.MouseEnter

        _activeButton = SpinButton.Down
        _downState = ButtonState.Checked
        PicDown.BringToFront()
        PicDown.Refresh()

    End Sub

    Private Sub PicDown_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicDown.MouseLeave

        _activeButton = SpinButton.None
        _downState = ButtonState.Normal
        PicDown.Refresh()

    End Sub
    Private Sub PicDown_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicDown.MouseUp

        tmrUpDown.Enabled = False

        If e.Button = Windows.Forms.MouseButtons.Left AndAlso Not _autoRepeated Then

            OnDown()

        End If

        If e.X >= 0 And e.X <= PicDown.Width And e.Y >= 0 And e.Y <= PicDown.Height Then

            _downState = ButtonState.Checked

        Else

            _downState = ButtonState.Normal

        End If

        PicDown.Refresh()

    End Sub

    Private Sub PicDown_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicDown.Paint

        If VisualStyleRenderer.IsSupported Then

            Dim vsr As VisualStyleRenderer
            Dim vse As VisualStyleElement
            Select Case _downState

                Case ButtonState.Normal
                    vse = VisualStyleElement.Spin.Down.Normal

                Case ButtonState.Pushed
                    vse = VisualStyleElement.Spin.Down.Pressed

                Case Else
                    vse = VisualStyleElement.Spin.Down.Hot

            End Select

            vsr = New VisualStyleRenderer(vse)
            vsr.DrawBackground(e.Graphics, PicDown.ClientRectangle)

        Else

            DrawScrollButton(e.Graphics, ScrollButton.Down, _downState, PicDown.ClientRectangle)

        End If


    End Sub

#End Region
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)

        MyBase.OnResize(e)
        ' The control's height is tied to the text box, so a designer-set height is overridden on
        ' every resize.
        Me.Height = txtValue.Height
        txtValue.Width = Me.Width - PicUp.Width
        txtValue.Location = New Point(0, 0)
        ' Each button takes half the height; for a height of 20, both are 10 high, with the up
        ' button at 0 and the down button at 10.
        PicUp.Height = Me.Height / 2
        PicUp.Location = New Point(Me.Width - PicUp.Width, 0)

        PicDown.Height = Me.Height / 2
        PicDown.Location = New Point(Me.Width - PicDown.Width, Me.Height - PicDown.Height)

    End Sub
    Private Sub tmrUpDown_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrUpDown.Tick

        ' Marking the press as repeated stops the matching MouseUp from adding one more step.
        _autoRepeated = True

        Select Case _activeButton

            Case SpinButton.Up
                OnUp()

            Case SpinButton.Down
                OnDown()

        End Select

    End Sub

    ''' <summary>
    ''' Only filters when NumericOnly is set; setting e.Handled drops the typed character before it
    ''' reaches the text box.
    ''' </summary>
    Private Sub txtValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValue.KeyPress

        If _numericOnly Then

            ' A minus is accepted only with the caret at position 0 and no other minus in the
            ' text, unless the selection being replaced contains it.
            If CStr(e.KeyChar) = "-" AndAlso (Not (txtValue.SelectionStart = 0) Or (txtValue.Text.Contains("-") And Not (txtValue.SelectedText.Contains("-")))) Then

                e.Handled = True
                Exit Sub

            End If

            ' A second decimal point is refused, and so is a point typed in front of an existing
            ' leading minus.
            If CStr(e.KeyChar) = "." Then

                If txtValue.Text.Contains(".") And Not txtValue.SelectedText.Contains(".") Then

                    e.Handled = True
                    Exit Sub

                ElseIf txtValue.SelectionStart = 0 And txtValue.Text.Contains("-") And (Not txtValue.SelectedText.Contains("-")) Then

                    e.Handled = True
                    Exit Sub

                End If

            End If

            ' Anything other than digits, minus, point and backspace (character code 8) is
            ' dropped.
            If ((CStr(e.KeyChar) < "0") Or (CStr(e.KeyChar) > "9")) And (CStr(e.KeyChar) <> "-") And (CStr(e.KeyChar) <> ".") And (Asc(e.KeyChar) <> 8) Then

                e.Handled = True
                Exit Sub

            End If

            If (CStr(e.KeyChar) >= "0") And (CStr(e.KeyChar) <= "9") Then

                ' A digit typed at position 0 would land before an existing minus, so it is
                ' refused unless the selection covers that minus.
                If (txtValue.SelectionStart = 0 And txtValue.Text.Contains("-")) And (Not txtValue.SelectedText.Contains("-")) Then

                    e.Handled = True
                    Exit Sub

                End If

            End If

        End If

    End Sub
#Region "UnMapped Properties"


    Public Property Value() As Decimal

        Get

            'regex match any number (negative or positive and decimal or integers)
            Dim matches As Match = Regex.Match(txtValue.Text, "^([-\+]?\d+)(\.?\d*)?|^([-\+]?\d*)(\.?\d+)?", RegexOptions.IgnoreCase)

            ' Example: "12.5abc" matches "12.5" and returns 12.5; for "abc" the second alternative
            ' matches an empty string, which IsNumeric rejects, so _curValue is returned.
            If IsNumeric(matches.Value) Then

                Return Decimal.Parse(matches.Value)

            End If

            Return _curValue

        End Get

        Set(ByVal v As Decimal)

            ' Clamps to the range before storing; with the defaults 0 and 100, setting 150 shows
            ' and stores 100.
            If v > _maxValue Then

                v = _maxValue

            End If

            If v < _minValue Then

                v = _minValue

            End If

            ' Implicit Decimal to String conversion writes the clamped number to the text box.
            txtValue.Text = v
            _curValue = v
            RaiseEvent ValueChanged(Me, System.EventArgs.Empty)

        End Set

    End Property

    ''' <summary>
    ''' Hides the base Text so the designer and callers read and write the text box directly.
    ''' </summary>
    <System.ComponentModel.Browsable(True), System.ComponentModel.DefaultValue("0")> _
    Public Shadows Property Text() As String
        Get

            Return txtValue.Text

        End Get

        Set(ByVal v As String)

            ' The raw string is shown unclamped; _curValue changes only when a leading number
            ' parses, while ValueChanged is raised in every case.
            txtValue.Text = v
            Dim matches As Match = Regex.Match(v, "^([-\+]?\d+)(\.?\d*)?|^([-\+]?\d*)(\.?\d+)?", RegexOptions.IgnoreCase)

            If IsNumeric(matches.Value) Then

                _curValue = Decimal.Parse(matches.Value)

            End If

            RaiseEvent ValueChanged(Me, System.EventArgs.Empty)

        End Set

    End Property
    Property Maximum() As Decimal

        Get

            Return _maxValue

        End Get

        Set(ByVal v As Decimal)

            ' Lowering the maximum below the minimum drags the minimum down with it, so the range
            ' stays ordered.
            If v < _minValue Then

                _minValue = v

            End If

            ' Only the stored field is clamped here; the text box content is left as it is.
            If _curValue > v Then

                _curValue = v

            End If

            _maxValue = v

        End Set

    End Property

    Property Minimum() As Decimal

        Get

            Return _minValue

        End Get

        Set(ByVal v As Decimal)

            ' Raising the minimum above the maximum pushes the maximum up, which mirrors the
            ' Maximum setter.
            If v > _maxValue Then

                _maxValue = v

            End If
            If _curValue < v Then
                _curValue = v
            End If
            _minValue = v

        End Set

    End Property

    Public Property Increment() As Decimal

        Get

            Return _increment

        End Get

        Set(ByVal v As Decimal)

            ' Negative steps are ignored without an error, and the previous increment is kept.
            If v < 0I Then

                Exit Property

            End If

            _increment = v

        End Set

    End Property

    Property NumericOnly() As Boolean

        Get

            Return _numericOnly

        End Get

        Set(ByVal v As Boolean)

            ' Takes effect on the next key press only; text already in the box is not checked
            ' again.
            _numericOnly = v

        End Set

    End Property
#End Region

End Class
End Namespace
