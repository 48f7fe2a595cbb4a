using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Globalization;

namespace RenneLin.TrackBar
{
    using System.Windows.Forms;

    /// <summary>
    /// A flat slider: a BarColor track, filled in FilledTrackColour up to the ball (with a
    /// FilledTrackLineColor line when ShowFilledTrackLine is on), and a round ball filled with
    /// BallUpColor (BallDownColor while pressed) framed by BallBorderColor. Dragging the ball, or
    /// with JumpToMouse a press on the track, sets Value between Minimum and Maximum. ValueToSet is
    /// Value divided as ValueDivison says; ValueShowString writes it under the track in ValueColor.
    /// </summary>
    public class FlatTrackBar : Control
    {
        /// <summary>What Value is divided by to give ValueToSet.</summary>
        public enum ValueDivisor
        {
            /// <summary>Value as it is.</summary>
            NONE = 1,
            /// <summary>Value / 10 (a 0..10 bar gives 0..1).</summary>
            One = 10,
            /// <summary>Value / 100.</summary>
            Single = 100,
            /// <summary>Value / 1000.</summary>
            Divided = 1000,
            /// <summary>Value / 10000.</summary>
            UltraLarge = 10000
        }

        private const int BallSize = 14;
        private int _minimum;
        private int _maximum = 10;
        private int _value;
        private ValueDivisor _valueDivison = ValueDivisor.NONE;
        private bool _valueShowString = true;
        private bool _jumpToMouse = true;
        private bool _showFilledTrackLine;
        private bool _dragging;
        private Color _barColor = Color.FromArgb(191, 216, 252);
        private Color _filledTrackColour = Color.FromArgb(234, 242, 254);
        private Color _filledTrackLineColor = Color.Black;
        private Color _ballUpColor = Color.FromArgb(248, 250, 254);
        private Color _ballDownColor = Color.FromArgb(234, 242, 254);
        private Color _ballBorderColor = Color.FromArgb(0, 120, 255);
        private Color _valueColor = Color.FromArgb(180, 180, 180);

        public FlatTrackBar()
        {
            SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor, true);
            Size = new Size(109, 40);
        }

        [DefaultValue(0)]
        public int Minimum
        {
            get { return _minimum; }
            set
            {
                _minimum = value;
                if (_maximum < value) _maximum = value;
                Value = _value;
                Invalidate();
            }
        }

        [DefaultValue(10)]
        public int Maximum
        {
            get { return _maximum; }
            set
            {
                _maximum = value;
                if (_minimum > value) _minimum = value;
                Value = _value;
                Invalidate();
            }
        }

        /// <summary>The position, kept between Minimum and Maximum.</summary>
        [DefaultValue(0)]
        public int Value
        {
            get { return _value; }
            set
            {
                _value = Math.Max(_minimum, Math.Min(_maximum, value));
                Invalidate();
            }
        }

        [DefaultValue(ValueDivisor.NONE)]
        public ValueDivisor ValueDivison
        {
            get { return _valueDivison; }
            set { _valueDivison = value; Invalidate(); }
        }

        /// <summary>Value divided by ValueDivison; setting it sets Value to the nearest step.</summary>
        public float ValueToSet
        {
            get { return _value / (float)(int)_valueDivison; }
            set { Value = (int)Math.Round(value * (int)_valueDivison); }
        }

        [DefaultValue(true)]
        public bool ValueShowString { get { return _valueShowString; } set { _valueShowString = value; Invalidate(); } }

        /// <summary>Whether a press on the track moves the ball there at once.</summary>
        [DefaultValue(true)]
        public bool JumpToMouse { get { return _jumpToMouse; } set { _jumpToMouse = value; } }

        public bool ShowFilledTrackLine { get { return _showFilledTrackLine; } set { _showFilledTrackLine = value; Invalidate(); } }
        public Color BarColor { get { return _barColor; } set { _barColor = value; Invalidate(); } }
        public Color FilledTrackColour { get { return _filledTrackColour; } set { _filledTrackColour = value; Invalidate(); } }
        public Color FilledTrackLineColor { get { return _filledTrackLineColor; } set { _filledTrackLineColor = value; Invalidate(); } }
        public Color BallUpColor { get { return _ballUpColor; } set { _ballUpColor = value; Invalidate(); } }
        public Color BallDownColor { get { return _ballDownColor; } set { _ballDownColor = value; Invalidate(); } }
        public Color BallBorderColor { get { return _ballBorderColor; } set { _ballBorderColor = value; Invalidate(); } }
        public Color ValueColor { get { return _valueColor; } set { _valueColor = value; Invalidate(); } }

        private int TrackLeft { get { return BallSize / 2 + 1; } }
        private int TrackWidth { get { return Math.Max(1, Width - BallSize - 2); } }
        private int TrackY { get { return _valueShowString ? BallSize / 2 + 2 : Height / 2; } }

        private int BallX
        {
            get
            {
                int range = _maximum - _minimum;
                return TrackLeft + (range == 0 ? 0 : (int)Math.Round((_value - _minimum) * TrackWidth / (double)range));
            }
        }

        private Rectangle BallRectangle
        {
            get { return new Rectangle(BallX - BallSize / 2, TrackY - BallSize / 2, BallSize, BallSize); }
        }

        private int ValueAt(int x)
        {
            double share = Math.Max(0, Math.Min(1, (x - TrackLeft) / (double)TrackWidth));
            return _minimum + (int)Math.Round(share * (_maximum - _minimum));
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            if (e.Button != MouseButtons.Left)
                return;
            if (BallRectangle.Contains(e.Location))
                _dragging = true;
            else if (_jumpToMouse)
            {
                Value = ValueAt(e.X);
                _dragging = true;
            }
            else
            {
                int step = Math.Max(1, (_maximum - _minimum) / 10);
                Value = e.X < BallX ? _value - step : _value + step;
            }
            Invalidate();
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            if (_dragging)
                Value = ValueAt(e.X);
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            _dragging = false;
            Invalidate();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            var g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            int y = TrackY;
            var track = new Rectangle(TrackLeft, y - 2, TrackWidth, 4);
            using (var b = new SolidBrush(_barColor))
                g.FillRectangle(b, track);
            var filled = new Rectangle(TrackLeft, y - 2, BallX - TrackLeft, 4);
            if (filled.Width > 0)
            {
                using (var b = new SolidBrush(_filledTrackColour))
                    g.FillRectangle(b, filled);
                if (_showFilledTrackLine)
                    using (var p = new Pen(_filledTrackLineColor))
                        g.DrawLine(p, filled.Left, y, filled.Right, y);
            }
            var ball = BallRectangle;
            using (var b = new SolidBrush(_dragging ? _ballDownColor : _ballUpColor))
                g.FillEllipse(b, ball);
            using (var p = new Pen(_ballBorderColor, 1.5f))
                g.DrawEllipse(p, ball);
            if (_valueShowString)
            {
                var text = ValueToSet.ToString(CultureInfo.CurrentCulture);
                var textBox = new Rectangle(0, ball.Bottom + 1, Width, Math.Max(0, Height - ball.Bottom - 1));
                TextRenderer.DrawText(g, text, Font, textBox, _valueColor, TextFormatFlags.HorizontalCenter | TextFormatFlags.Top);
            }
        }
    }

    /// <summary>The system track bar, drawn on its BackColor.</summary>
    public class ColoredTrackbar : System.Windows.Forms.TrackBar
    {
    }
}
