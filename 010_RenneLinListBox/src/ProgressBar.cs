using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Globalization;

namespace RenneLin.ProgressBar
{
    using System.Windows.Forms;

    /// <summary>
    /// A progress bar filled from MinimumValue to Value (of MaximumValue) with a PrimaryColor to
    /// SecondaryColor gradient, cut into SegmentSize-wide blocks SegmentGap apart (0 gives one
    /// block), with an optional gloss on its upper half. Text, and with ShowPercent the share done,
    /// are written where TextAlign says: in DarkPercentColor over the empty part and
    /// LightPercentColor over the filled part.
    /// </summary>
    public class SegmentProgressBar : Control
    {
        /// <summary>The direction of the fill's colour gradient.</summary>
        public enum GradientOrientation
        {
            Horizontal
        }

        /// <summary>The direction the bar fills in.</summary>
        public enum Direction
        {
            Horizontal
        }

        /// <summary>Where the text is written.</summary>
        public enum Alignment
        {
            Right
        }

        private readonly ToolTip _toolTip = new ToolTip();
        private string _toolTipText;
        private double _minimumValue;
        private double _maximumValue = 100;
        private double _value;
        private int _segmentSize;
        private int _segmentGap = 1;
        private bool _showGloss = true;
        private int _glossOpacity = 90;
        private bool _showPercent = true;
        private GradientOrientation _gradientStyle = GradientOrientation.Horizontal;
        private Direction _orientation = Direction.Horizontal;
        private Alignment _textAlign = Alignment.Right;
        private BorderStyle _borderStyle = BorderStyle.None;
        private Color _borderColor = Color.Silver;
        private Color _primaryColor = Color.FromArgb(80, 142, 245);
        private Color _secondaryColor = Color.FromArgb(80, 142, 245);
        private Color _darkPercentColor = Color.FromArgb(80, 142, 245);
        private Color _lightPercentColor = Color.FromArgb(248, 250, 254);

        public SegmentProgressBar()
        {
            SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw, true);
            Size = new Size(200, 10);
        }

        [DefaultValue(0.0)]
        public double MinimumValue { get { return _minimumValue; } set { _minimumValue = value; Value = _value; } }

        [DefaultValue(100.0)]
        public double MaximumValue { get { return _maximumValue; } set { _maximumValue = value; Value = _value; } }

        /// <summary>The progress, kept between MinimumValue and MaximumValue.</summary>
        [DefaultValue(0.0)]
        public double Value
        {
            get { return _value; }
            set
            {
                _value = Math.Max(_minimumValue, Math.Min(_maximumValue, value));
                Invalidate();
            }
        }

        /// <summary>The written text (beside the percentage).</summary>
        [Browsable(true)]
        [EditorBrowsable(EditorBrowsableState.Always)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
        public override string Text
        {
            get { return base.Text; }
            set { base.Text = value; Invalidate(); }
        }

        /// <summary>The tooltip shown over the bar.</summary>
        public string ToolTip
        {
            get { return _toolTipText; }
            set { _toolTipText = value; _toolTip.SetToolTip(this, value ?? ""); }
        }

        /// <summary>The width of one block; 0 fills in one piece.</summary>
        [DefaultValue(0)]
        public int SegmentSize { get { return _segmentSize; } set { _segmentSize = Math.Max(0, value); Invalidate(); } }

        [DefaultValue(1)]
        public int SegmentGap { get { return _segmentGap; } set { _segmentGap = Math.Max(0, value); Invalidate(); } }

        [DefaultValue(true)]
        public bool ShowGloss { get { return _showGloss; } set { _showGloss = value; Invalidate(); } }

        /// <summary>The gloss's opacity, 0 to 255.</summary>
        [DefaultValue(90)]
        public int GlossOpacity { get { return _glossOpacity; } set { _glossOpacity = Math.Max(0, Math.Min(255, value)); Invalidate(); } }

        [DefaultValue(true)]
        public bool ShowPercent { get { return _showPercent; } set { _showPercent = value; Invalidate(); } }

        public GradientOrientation GradientStyle { get { return _gradientStyle; } set { _gradientStyle = value; Invalidate(); } }
        public Direction Orientation { get { return _orientation; } set { _orientation = value; Invalidate(); } }
        public Alignment TextAlign { get { return _textAlign; } set { _textAlign = value; Invalidate(); } }

        [DefaultValue(BorderStyle.None)]
        public BorderStyle BorderStyle { get { return _borderStyle; } set { _borderStyle = value; Invalidate(); } }

        public Color BorderColor { get { return _borderColor; } set { _borderColor = value; Invalidate(); } }
        public Color PrimaryColor { get { return _primaryColor; } set { _primaryColor = value; Invalidate(); } }
        public Color SecondaryColor { get { return _secondaryColor; } set { _secondaryColor = value; Invalidate(); } }
        public Color DarkPercentColor { get { return _darkPercentColor; } set { _darkPercentColor = value; Invalidate(); } }
        public Color LightPercentColor { get { return _lightPercentColor; } set { _lightPercentColor = value; Invalidate(); } }

        private double Share
        {
            get
            {
                double range = _maximumValue - _minimumValue;
                return range <= 0 ? 0 : (_value - _minimumValue) / range;
            }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            var g = e.Graphics;
            using (var b = new SolidBrush(BackColor))
                g.FillRectangle(b, ClientRectangle);
            var inner = _borderStyle == BorderStyle.None ? ClientRectangle : Rectangle.Inflate(ClientRectangle, -1, -1);
            int filledWidth = (int)Math.Round(inner.Width * Share);
            var filled = new Rectangle(inner.X, inner.Y, filledWidth, inner.Height);
            if (filled.Width > 0 && filled.Height > 0)
            {
                using (var brush = new LinearGradientBrush(new Rectangle(inner.X, inner.Y, Math.Max(1, inner.Width), Math.Max(1, inner.Height)), _primaryColor, _secondaryColor, LinearGradientMode.Horizontal))
                {
                    if (_segmentSize <= 0)
                        g.FillRectangle(brush, filled);
                    else
                        for (int x = filled.X; x < filled.Right; x += _segmentSize + _segmentGap)
                            g.FillRectangle(brush, new Rectangle(x, filled.Y, Math.Min(_segmentSize, filled.Right - x), filled.Height));
                }
                if (_showGloss && filled.Height > 1)
                    using (var b = new SolidBrush(Color.FromArgb(_glossOpacity, Color.White)))
                        g.FillRectangle(b, new Rectangle(filled.X, filled.Y, filled.Width, filled.Height / 2));
            }
            if (_borderStyle != BorderStyle.None)
                using (var p = new Pen(_borderColor))
                    g.DrawRectangle(p, 0, 0, Width - 1, Height - 1);

            string text = Text ?? "";
            if (_showPercent)
                text = (text.Length > 0 ? text + " " : "") + ((int)Math.Round(Share * 100)).ToString(CultureInfo.CurrentCulture) + "%";
            if (text.Length == 0)
                return;
            var flags = TextFormatFlags.Right | TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine | TextFormatFlags.NoPadding;
            var textBox = Rectangle.Inflate(inner, -2, 0);
            var oldClip = g.Clip;
            g.SetClip(new Rectangle(filled.Right, 0, Width, Height));
            TextRenderer.DrawText(g, text, Font, textBox, _darkPercentColor, flags);
            g.SetClip(filled);
            TextRenderer.DrawText(g, text, Font, textBox, _lightPercentColor, flags);
            g.Clip = oldClip;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
                _toolTip.Dispose();
            base.Dispose(disposing);
        }
    }
}
