using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Globalization;

namespace RenneLin.Indicator
{
    using System.Windows.Forms;

    /// <summary>
    /// Drawing shared by the busy indicators: NumberOfCircles dots on a ring, the leading dot in
    /// full colour and the ones behind it fading; an optional percentage in the middle.
    /// </summary>
    internal static class Spinner
    {
        internal static void Paint(Graphics g, Rectangle area, int count, int lead, float dotScale, Color dot, Color dotBorder, float percentage, Font font, Color textColor)
        {
            g.SmoothingMode = SmoothingMode.AntiAlias;
            count = Math.Max(1, count);
            int side = Math.Min(area.Width, area.Height);
            if (side <= 4)
                return;
            float dotSize = Math.Max(2f, side / 5f * dotScale);
            float radius = (side - dotSize) / 2f - 1;
            float cx = area.X + area.Width / 2f, cy = area.Y + area.Height / 2f;
            for (int i = 0; i < count; i++)
            {
                double angle = 2 * Math.PI * i / count - Math.PI / 2;
                var r = new RectangleF(cx + (float)(radius * Math.Cos(angle)) - dotSize / 2, cy + (float)(radius * Math.Sin(angle)) - dotSize / 2, dotSize, dotSize);
                int behind = ((lead - i) % count + count) % count;
                int alpha = 255 - behind * (200 / count);
                using (var b = new SolidBrush(Color.FromArgb(Math.Max(40, Math.Min(255, alpha)) * dot.A / 255, dot)))
                    g.FillEllipse(b, r);
                if (dotBorder.A > 0)
                    using (var p = new Pen(dotBorder))
                        g.DrawEllipse(p, r);
            }
            if (percentage > 0)
                TextRenderer.DrawText(g, ((int)Math.Round(percentage)).ToString(CultureInfo.CurrentCulture) + "%", font, area, textColor,
                    TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.NoPadding);
        }
    }

    /// <summary>A busy indicator with a see-through background: its dots turn while InAction is on.</summary>
    public class TransparentIndicator : Control
    {
        private readonly Timer _timer = new Timer();
        private int _lead;
        private bool _inAction;
        private int _increment = 1;
        private int _numberOfCircles = 8;
        private int _circleSize = 1;
        private int _spinnerSize = 30;
        private float _percentage;
        private Color _circleColor = Color.FromArgb(0, 97, 213);
        private Color _circleBoardColor = Color.FromArgb(191, 216, 252);
        private Color _borderColor = Color.FromArgb(21, 205, 114);

        public TransparentIndicator()
        {
            SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor, true);
            BackColor = Color.Transparent;
            _timer.Interval = 100;
            _timer.Tick += (s, e) => { _lead = (_lead + _increment) % Math.Max(1, _numberOfCircles); Invalidate(); };
            Size = new Size(30, 30);
        }

        /// <summary>Whether the dots are turning.</summary>
        [DefaultValue(false)]
        public bool InAction
        {
            get { return _inAction; }
            set { _inAction = value; _timer.Enabled = value; Invalidate(); }
        }

        /// <summary>How many dots the lead moves on at each step.</summary>
        [DefaultValue(1)]
        public int Increment { get { return _increment; } set { _increment = Math.Max(1, value); } }

        [DefaultValue(8)]
        public int NumberOfCircles { get { return _numberOfCircles; } set { _numberOfCircles = Math.Max(1, value); Invalidate(); } }

        /// <summary>The dot size, as a multiple of the normal size.</summary>
        [DefaultValue(1)]
        public int CircleSize { get { return _circleSize; } set { _circleSize = Math.Max(1, value); Invalidate(); } }

        /// <summary>The diameter of the ring of dots.</summary>
        [DefaultValue(30)]
        public int SpinnerSize { get { return _spinnerSize; } set { _spinnerSize = Math.Max(5, value); Invalidate(); } }

        /// <summary>A percentage written in the middle; 0 writes none.</summary>
        public float Percentage { get { return _percentage; } set { _percentage = value; Invalidate(); } }

        public Color CircleColor { get { return _circleColor; } set { _circleColor = value; Invalidate(); } }
        public Color CircleBoardColor { get { return _circleBoardColor; } set { _circleBoardColor = value; Invalidate(); } }

        /// <summary>The colour of the percentage text.</summary>
        public Color BorderColor { get { return _borderColor; } set { _borderColor = value; Invalidate(); } }

        protected override void OnPaint(PaintEventArgs e)
        {
            int side = Math.Min(_spinnerSize, Math.Min(Width, Height));
            var area = new Rectangle((Width - side) / 2, (Height - side) / 2, side, side);
            Spinner.Paint(e.Graphics, area, _numberOfCircles, _lead, _circleSize, _circleColor, _circleBoardColor, _percentage, Font, _borderColor);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
                _timer.Dispose();
            base.Dispose(disposing);
        }
    }

    /// <summary>A busy indicator whose dots turn between Start and Stop.</summary>
    public class ProgressIndicator : Control
    {
        private readonly Timer _timer = new Timer();
        private int _lead;
        private int _numberOfCircles = 8;
        private float _percentage;
        private Color _circleColor = Color.FromArgb(0, 97, 213);
        private Color _borderColor = Color.FromArgb(21, 205, 114);

        public ProgressIndicator()
        {
            SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor, true);
            _timer.Interval = 100;
            _timer.Tick += (s, e) => { _lead = (_lead + 1) % Math.Max(1, _numberOfCircles); Invalidate(); };
            Size = new Size(34, 34);
        }

        /// <summary>Starts turning the dots.</summary>
        public void Start()
        {
            _timer.Start();
            Invalidate();
        }

        /// <summary>Stops the dots where they are.</summary>
        public void Stop()
        {
            _timer.Stop();
            Invalidate();
        }

        [DefaultValue(8)]
        public int NumberOfCircles { get { return _numberOfCircles; } set { _numberOfCircles = Math.Max(1, value); Invalidate(); } }

        /// <summary>A percentage written in the middle; 0 writes none.</summary>
        public float Percentage { get { return _percentage; } set { _percentage = value; Invalidate(); } }

        public Color CircleColor { get { return _circleColor; } set { _circleColor = value; Invalidate(); } }

        /// <summary>The colour of the dots' outline and of the percentage text.</summary>
        public Color BorderColor { get { return _borderColor; } set { _borderColor = value; Invalidate(); } }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            Spinner.Paint(e.Graphics, ClientRectangle, _numberOfCircles, _lead, 1f, _circleColor, _borderColor, _percentage, Font, _borderColor);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
                _timer.Dispose();
            base.Dispose(disposing);
        }
    }
}
