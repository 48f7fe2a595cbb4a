using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace RenneLin.GroupBox
{
    using System.Windows.Forms;

    /// <summary>
    /// A group frame (GroupboxBorderColor) with a title bar across its top: the bar is filled with
    /// TitleboxBackgroundColor, framed by TitleboxBorderColor and shows Text in TitleTextFont and
    /// TitleForeColor, placed by TitleTextAlignment.
    /// </summary>
    public class GroupBoxWithTitle : System.Windows.Forms.Panel
    {
        private Color _groupboxBorderColor = Color.FromArgb(80, 142, 245);
        private Color _titleboxBackgroundColor = Color.FromArgb(248, 250, 254);
        private Color _titleboxBorderColor = Color.FromArgb(191, 216, 252);
        private Color _titleForeColor = Color.FromArgb(80, 142, 245);
        private Font _titleTextFont;
        private StringAlignment _titleTextAlignment = StringAlignment.Center;

        public GroupBoxWithTitle()
        {
            SetStyle(ControlStyles.UserPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor, true);
            _titleTextFont = Font;
        }

        /// <summary>The title shown in the title bar.</summary>
        [Browsable(true)]
        [EditorBrowsable(EditorBrowsableState.Always)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
        public override string Text
        {
            get { return base.Text; }
            set { base.Text = value; Invalidate(); }
        }

        public Color GroupboxBorderColor { get { return _groupboxBorderColor; } set { _groupboxBorderColor = value; Invalidate(); } }
        public Color TitleboxBackgroundColor { get { return _titleboxBackgroundColor; } set { _titleboxBackgroundColor = value; Invalidate(); } }
        public Color TitleboxBorderColor { get { return _titleboxBorderColor; } set { _titleboxBorderColor = value; Invalidate(); } }
        public Color TitleForeColor { get { return _titleForeColor; } set { _titleForeColor = value; Invalidate(); } }
        public Font TitleTextFont { get { return _titleTextFont; } set { _titleTextFont = value ?? Font; Invalidate(); } }
        public StringAlignment TitleTextAlignment { get { return _titleTextAlignment; } set { _titleTextAlignment = value; Invalidate(); } }

        private int TitleHeight
        {
            get { return _titleTextFont.Height + 10; }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            var title = new Rectangle(0, 0, Width - 1, Math.Min(Height - 1, TitleHeight));
            using (var b = new SolidBrush(_titleboxBackgroundColor))
                g.FillRectangle(b, title);
            using (var p = new Pen(_titleboxBorderColor))
                g.DrawRectangle(p, title);
            using (var b = new SolidBrush(_titleForeColor))
            using (var f = new StringFormat { Alignment = _titleTextAlignment, LineAlignment = StringAlignment.Center, Trimming = StringTrimming.EllipsisCharacter, FormatFlags = StringFormatFlags.NoWrap })
                g.DrawString(Text, _titleTextFont, b, new RectangleF(4, 0, Math.Max(0, Width - 8), title.Height), f);
            using (var p = new Pen(_groupboxBorderColor))
                g.DrawRectangle(p, 0, 0, Width - 1, Height - 1);
        }
    }

    /// <summary>A group frame with rounded corners in the program's blue, its Text written in the top edge.</summary>
    public class RoundedColoredGroupBox : System.Windows.Forms.Panel
    {
        public RoundedColoredGroupBox()
        {
            SetStyle(ControlStyles.UserPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor, true);
        }

        [Browsable(true)]
        [EditorBrowsable(EditorBrowsableState.Always)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
        public override string Text
        {
            get { return base.Text; }
            set { base.Text = value; Invalidate(); }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            int top = Font.Height / 2;
            var textSize = TextRenderer.MeasureText(g, Text, Font);
            using (var path = RenneLinDrawing.RoundRect(new Rectangle(0, top, Width - 1, Height - 1 - top), 6))
            using (var p = new Pen(Color.FromArgb(80, 142, 245)))
                g.DrawPath(p, path);
            if (Text.Length > 0)
            {
                var textBox = new Rectangle(10, 0, Math.Min(textSize.Width, Math.Max(0, Width - 20)), Font.Height);
                using (var b = new SolidBrush(BackColor.A == 255 ? BackColor : SystemColors.Control))
                    g.FillRectangle(b, textBox);
                TextRenderer.DrawText(g, Text, Font, textBox, ForeColor, TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
            }
        }
    }
}
