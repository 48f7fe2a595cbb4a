// Stand-in for the GlassButton control library, which no package registry serves.
// A Button drawn with a glass look: an outer and inner border, a shine on the upper half and a
// glow that shows while the mouse is over the button. Only the members the program uses.
// The program's designers name it SocialMedia_Factory.GlassButton, so it keeps that namespace.
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace SocialMedia_Factory
{
    public class GlassButton : Button
    {
        private Color _glowColor = Color.FromArgb(141, 189, 255);
        private Color _shineColor = Color.White;
        private Color _innerBorderColor = Color.Black;
        private Color _outerBorderColor = Color.White;
        private bool _hover;
        private bool _pressed;

        public GlassButton()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint |
                     ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw, true);
            BackColor = Color.Black;
            ForeColor = Color.White;
        }

        [DefaultValue(typeof(Color), "141, 189, 255")]
        public virtual Color GlowColor
        {
            get { return _glowColor; }
            set { if (_glowColor != value) { _glowColor = value; Invalidate(); } }
        }

        [DefaultValue(typeof(Color), "White")]
        public virtual Color ShineColor
        {
            get { return _shineColor; }
            set { if (_shineColor != value) { _shineColor = value; Invalidate(); } }
        }

        [DefaultValue(typeof(Color), "Black")]
        public virtual Color InnerBorderColor
        {
            get { return _innerBorderColor; }
            set { if (_innerBorderColor != value) { _innerBorderColor = value; Invalidate(); } }
        }

        [DefaultValue(typeof(Color), "White")]
        public virtual Color OuterBorderColor
        {
            get { return _outerBorderColor; }
            set { if (_outerBorderColor != value) { _outerBorderColor = value; Invalidate(); } }
        }

        protected override void OnMouseEnter(System.EventArgs e) { _hover = true; Invalidate(); base.OnMouseEnter(e); }
        protected override void OnMouseLeave(System.EventArgs e) { _hover = false; _pressed = false; Invalidate(); base.OnMouseLeave(e); }
        protected override void OnMouseDown(MouseEventArgs e) { if (e.Button == MouseButtons.Left) { _pressed = true; Invalidate(); } base.OnMouseDown(e); }
        protected override void OnMouseUp(MouseEventArgs e) { _pressed = false; Invalidate(); base.OnMouseUp(e); }

        protected override void OnPaint(PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            Rectangle r = ClientRectangle;
            if (r.Width < 3 || r.Height < 3) return;
            Color back = Enabled ? BackColor : ControlPaint.Light(BackColor);
            if (Parent != null) g.Clear(Parent.BackColor);

            Rectangle outer = new Rectangle(0, 0, r.Width - 1, r.Height - 1);
            Rectangle inner = Rectangle.Inflate(outer, -1, -1);
            using (var path = Rounded(outer, 4))
            using (var b = new SolidBrush(_pressed ? ControlPaint.Dark(back, 0.05f) : back))
                g.FillPath(b, path);

            if (_hover && Enabled)
            {
                // The glow rises from the bottom edge.
                Rectangle glow = new Rectangle(inner.X, inner.Y + inner.Height / 2, inner.Width, inner.Height / 2 + 1);
                using (var lb = new LinearGradientBrush(glow, Color.FromArgb(0, GlowColor), Color.FromArgb(_pressed ? 90 : 160, GlowColor), LinearGradientMode.Vertical))
                    g.FillRectangle(lb, glow);
            }

            // The shine covers the upper half.
            Rectangle shine = new Rectangle(inner.X, inner.Y, inner.Width, System.Math.Max(1, inner.Height / 2));
            using (var sb = new LinearGradientBrush(new Rectangle(shine.X, shine.Y, shine.Width, shine.Height + 1),
                Color.FromArgb(_pressed ? 40 : 100, ShineColor), Color.FromArgb(20, ShineColor), LinearGradientMode.Vertical))
                g.FillRectangle(sb, shine);

            using (var path = Rounded(inner, 3))
            using (var p = new Pen(InnerBorderColor))
                g.DrawPath(p, path);
            using (var path = Rounded(outer, 4))
            using (var p = new Pen(OuterBorderColor))
                g.DrawPath(p, path);

            DrawContent(g, inner);
            if (Focused && ShowFocusCues)
                ControlPaint.DrawFocusRectangle(g, Rectangle.Inflate(inner, -2, -2));
        }

        private void DrawContent(Graphics g, Rectangle box)
        {
            Rectangle content = Rectangle.Inflate(box, -3, -2);
            Image img = Image;
            Size textSize = TextRenderer.MeasureText(g, Text ?? string.Empty, Font);
            Color fore = Enabled ? ForeColor : SystemColors.GrayText;
            var flags = TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine | TextFormatFlags.EndEllipsis;

            if (img == null || string.IsNullOrEmpty(Text) || TextImageRelation == TextImageRelation.Overlay)
            {
                if (img != null)
                    DrawImage(g, img, new Rectangle(content.X + (content.Width - img.Width) / 2, content.Y + (content.Height - img.Height) / 2, img.Width, img.Height));
                TextRenderer.DrawText(g, Text, Font, content, fore, flags | TextFormatFlags.HorizontalCenter);
                return;
            }

            bool imageFirst = TextImageRelation == TextImageRelation.ImageBeforeText || TextImageRelation == TextImageRelation.ImageAboveText;
            if (TextImageRelation == TextImageRelation.ImageAboveText || TextImageRelation == TextImageRelation.TextAboveImage)
            {
                int total = img.Height + textSize.Height;
                int y = content.Y + (content.Height - total) / 2;
                Rectangle ir = new Rectangle(content.X + (content.Width - img.Width) / 2, imageFirst ? y : y + textSize.Height, img.Width, img.Height);
                Rectangle tr = new Rectangle(content.X, imageFirst ? y + img.Height : y, content.Width, textSize.Height);
                DrawImage(g, img, ir);
                TextRenderer.DrawText(g, Text, Font, tr, fore, flags | TextFormatFlags.HorizontalCenter);
            }
            else
            {
                int total = img.Width + 2 + textSize.Width;
                int x = content.X + System.Math.Max(0, (content.Width - total) / 2);
                Rectangle ir = new Rectangle(imageFirst ? x : x + textSize.Width + 2, content.Y + (content.Height - img.Height) / 2, img.Width, img.Height);
                Rectangle tr = new Rectangle(imageFirst ? x + img.Width + 2 : x, content.Y, System.Math.Min(textSize.Width, content.Width), content.Height);
                DrawImage(g, img, ir);
                TextRenderer.DrawText(g, Text, Font, tr, fore, flags);
            }
        }

        private void DrawImage(Graphics g, Image img, Rectangle r)
        {
            if (Enabled) g.DrawImage(img, r);
            else ControlPaint.DrawImageDisabled(g, img, r.X, r.Y, BackColor);
        }

        private static GraphicsPath Rounded(Rectangle r, int radius)
        {
            var path = new GraphicsPath();
            int d = radius * 2;
            if (d > r.Width || d > r.Height) { path.AddRectangle(r); return path; }
            path.AddArc(r.X, r.Y, d, d, 180, 90);
            path.AddArc(r.Right - d, r.Y, d, d, 270, 90);
            path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90);
            path.AddArc(r.X, r.Bottom - d, d, d, 90, 90);
            path.CloseFigure();
            return path;
        }
    }
}
