Namespace Global.Notifications

    ''' <summary>How a notification comes into view.</summary>
    Public Enum AnimationMethod
        Slide
        Fade
        None
    End Enum

    ''' <summary>The way a sliding notification moves as it comes into view.</summary>
    Public Enum AnimationDirection
        Up
        Down
        Left
        Right
    End Enum

    ''' <summary>
    ''' A small window in the bottom right corner of the screen with a title, a message and an
    ''' optional image. It closes when clicked or after Duration milliseconds; -1 keeps it open until
    ''' clicked.
    ''' </summary>
    Public Class Notification
        Inherits Form

        Private ReadOnly _duration As Integer
        Private ReadOnly _animation As AnimationMethod
        Private ReadOnly _direction As AnimationDirection
        Private ReadOnly _lifeTimer As New Timer
        Private ReadOnly _animTimer As New Timer With {.Interval = 15}
        Private _target As Point
        Private _step As Integer

        Public Sub New(Title As String, Body As String, Duration As Integer, Animation As AnimationMethod, Direction As AnimationDirection, Optional Picture As Image = Nothing)
            _duration = Duration
            _animation = Animation
            _direction = Direction

            FormBorderStyle = FormBorderStyle.None
            ShowInTaskbar = False
            TopMost = True
            StartPosition = FormStartPosition.Manual
            BackColor = Color.White
            Size = New Size(300, 80)
            Padding = New Padding(8)

            Dim titleLabel As New Label With {.Text = Title, .Dock = DockStyle.Top, .Height = If(String.IsNullOrEmpty(Title), 0, 20),
                .Font = New Font(Font, FontStyle.Bold), .ForeColor = Color.FromArgb(0, 97, 213)}
            Dim bodyLabel As New Label With {.Text = Body, .Dock = DockStyle.Fill, .ForeColor = Color.FromArgb(64, 64, 64)}
            Controls.Add(bodyLabel)
            Controls.Add(titleLabel)
            If Picture IsNot Nothing Then
                Controls.Add(New PictureBox With {.Image = Picture, .Dock = DockStyle.Left, .Width = 64, .SizeMode = PictureBoxSizeMode.Zoom})
            End If
            For Each c As Control In Controls
                AddHandler c.Click, Sub() Close()
            Next

            AddHandler _lifeTimer.Tick, Sub() Close()
            AddHandler _animTimer.Tick, AddressOf Animate
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
            _target = New Point(area.Right - Width - 8, area.Bottom - Height - 8)
            Select Case _animation
                Case AnimationMethod.Slide
                    Select Case _direction
                        Case AnimationDirection.Up : Location = New Point(_target.X, area.Bottom)
                        Case AnimationDirection.Down : Location = New Point(_target.X, _target.Y - Height)
                        Case AnimationDirection.Left : Location = New Point(area.Right, _target.Y)
                        Case Else : Location = New Point(_target.X - Width, _target.Y)
                    End Select
                    _animTimer.Start()
                Case AnimationMethod.Fade
                    Location = _target
                    Opacity = 0
                    _animTimer.Start()
                Case Else
                    Location = _target
            End Select
            If _duration > 0 Then
                _lifeTimer.Interval = _duration
                _lifeTimer.Start()
            End If
            MyBase.OnLoad(e)
        End Sub

        Private Sub Animate(sender As Object, e As EventArgs)
            _step += 1
            If _animation = AnimationMethod.Fade Then
                Opacity = Math.Min(1.0, _step / 20.0)
            Else
                Location = New Point(Location.X + (_target.X - Location.X) \ 3 + Math.Sign(_target.X - Location.X),
                                     Location.Y + (_target.Y - Location.Y) \ 3 + Math.Sign(_target.Y - Location.Y))
            End If
            If _step >= 20 OrElse (_animation <> AnimationMethod.Fade AndAlso Location = _target) Then
                _animTimer.Stop()
                If _animation = AnimationMethod.Fade Then Opacity = 1 Else Location = _target
            End If
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            Close()
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using p As New Pen(Color.FromArgb(0, 97, 213))
                e.Graphics.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
            End Using
        End Sub

        Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
            _lifeTimer.Dispose()
            _animTimer.Dispose()
            MyBase.OnFormClosed(e)
        End Sub
    End Class

End Namespace
