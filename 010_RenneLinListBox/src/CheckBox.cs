using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace RenneLin.CheckBox
{
    using System.Windows.Forms;

    /// <summary>A flat check box: a square in CheckboxBoardColor with a tick in CheckColor when checked.</summary>
    public class ascCheckBox : System.Windows.Forms.CheckBox
    {
        private Color _checkColor = Color.FromArgb(255, 152, 0);
        private Color _checkboxBoardColor = Color.FromArgb(30, 140, 255);

        public ascCheckBox()
        {
            SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor, true);
        }

        /// <summary>The colour of the tick.</summary>
        public Color CheckColor
        {
            get { return _checkColor; }
            set { _checkColor = value; Invalidate(); }
        }

        /// <summary>The colour of the square's frame.</summary>
        public Color CheckboxBoardColor
        {
            get { return _checkboxBoardColor; }
            set { _checkboxBoardColor = value; Invalidate(); }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            var g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            const int box = 14;
            var r = new Rectangle(1, (Height - box) / 2, box, box);
            using (var p = new Pen(Enabled ? _checkboxBoardColor : SystemColors.GrayText, 1.5f))
                g.DrawRectangle(p, r);
            if (Checked)
                CheckMark.Draw(g, r, Enabled ? _checkColor : SystemColors.GrayText);
            var textBox = new Rectangle(r.Right + 4, 0, Math.Max(0, Width - r.Right - 4), Height);
            TextRenderer.DrawText(g, Text, Font, textBox, Enabled ? ForeColor : SystemColors.GrayText,
                TextFormatFlags.Left | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
        }
    }

    /// <summary>
    /// A flat check box with a rounded square. While checked the square shows CheckImage (an image
    /// kept as base64 text) or, without one, a tick; the disabled look takes the unEnabled colours
    /// and unEnabledCheckImage.
    /// </summary>
    public class RoundFlatCheckbox : System.Windows.Forms.CheckBox
    {
        private string _checkImage = "";
        private string _unEnabledCheckImage = "";
        private Image _checkBitmap;
        private Image _unEnabledCheckBitmap;
        private Color _checkboxBackgroundColor = Color.FromArgb(243, 244, 246);
        private Color _checkboxBoardColor = Color.FromArgb(208, 213, 219);
        private Color _unEnabledCheckboxBackgroundColor = Color.FromArgb(245, 245, 245);
        private Color _unEnabledCheckboxBoardColor = Color.FromArgb(225, 225, 225);
        private Color _textForeColor = Color.FromArgb(124, 133, 142);
        private Color _unEnabledTextForeColor = Color.FromArgb(208, 211, 214);

        public RoundFlatCheckbox()
        {
            SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor, true);
        }

        /// <summary>The image shown in the square while checked, as base64 text.</summary>
        public string CheckImage
        {
            get { return _checkImage; }
            set { _checkImage = value ?? ""; _checkBitmap = RenneLinDrawing.ImageFromBase64(_checkImage); Invalidate(); }
        }

        /// <summary>The image shown in the square while checked and disabled, as base64 text.</summary>
        public string unEnabledCheckImage
        {
            get { return _unEnabledCheckImage; }
            set { _unEnabledCheckImage = value ?? ""; _unEnabledCheckBitmap = RenneLinDrawing.ImageFromBase64(_unEnabledCheckImage); Invalidate(); }
        }

        public Color CheckboxBackgroundColor { get { return _checkboxBackgroundColor; } set { _checkboxBackgroundColor = value; Invalidate(); } }
        public Color CheckboxBoardColor { get { return _checkboxBoardColor; } set { _checkboxBoardColor = value; Invalidate(); } }
        public Color unEnabledCheckboxBackgroundColor { get { return _unEnabledCheckboxBackgroundColor; } set { _unEnabledCheckboxBackgroundColor = value; Invalidate(); } }
        public Color unEnabledCheckboxBoardColor { get { return _unEnabledCheckboxBoardColor; } set { _unEnabledCheckboxBoardColor = value; Invalidate(); } }
        public Color TextForeColor { get { return _textForeColor; } set { _textForeColor = value; Invalidate(); } }
        public Color unEnabledTextForeColor { get { return _unEnabledTextForeColor; } set { _unEnabledTextForeColor = value; Invalidate(); } }

        /// <summary>Enables or disables the check box, switching it to the matching colours.</summary>
        [DefaultValue(true)]
        public bool EnabledCalc
        {
            get { return Enabled; }
            set { Enabled = value; Invalidate(); }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            var g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            const int box = 16;
            var r = new Rectangle(1, (Height - box) / 2, box - 1, box - 1);
            using (var path = RenneLinDrawing.RoundRect(r, 3))
            {
                using (var b = new SolidBrush(Enabled ? _checkboxBackgroundColor : _unEnabledCheckboxBackgroundColor))
                    g.FillPath(b, path);
                using (var p = new Pen(Enabled ? _checkboxBoardColor : _unEnabledCheckboxBoardColor))
                    g.DrawPath(p, path);
            }
            if (Checked)
            {
                var image = Enabled ? _checkBitmap : (_unEnabledCheckBitmap ?? _checkBitmap);
                if (image != null)
                    g.DrawImage(image, Rectangle.Inflate(r, -2, -2));
                else
                    CheckMark.Draw(g, r, Enabled ? _textForeColor : _unEnabledTextForeColor);
            }
            var textBox = new Rectangle(r.Right + 5, 0, Math.Max(0, Width - r.Right - 5), Height);
            TextRenderer.DrawText(g, Text, Font, textBox, Enabled ? _textForeColor : _unEnabledTextForeColor,
                TextFormatFlags.Left | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
        }
    }

    internal static class CheckMark
    {
        /// <summary>A tick inside the square r.</summary>
        internal static void Draw(Graphics g, Rectangle r, Color color)
        {
            using (var p = new Pen(color, 2f))
            {
                p.StartCap = LineCap.Round;
                p.EndCap = LineCap.Round;
                g.DrawLines(p, new[]
                {
                    new PointF(r.X + r.Width * 0.22f, r.Y + r.Height * 0.52f),
                    new PointF(r.X + r.Width * 0.42f, r.Y + r.Height * 0.72f),
                    new PointF(r.X + r.Width * 0.78f, r.Y + r.Height * 0.30f)
                });
            }
        }
    }
}
