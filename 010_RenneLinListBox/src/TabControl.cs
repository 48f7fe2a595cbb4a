using System;
using System.ComponentModel;
using System.Drawing;

namespace RenneLin.TabControl
{
    using System.Windows.Forms;

    /// <summary>The tab head drawing shared by the two tab controls.</summary>
    internal static class TabPainter
    {
        internal static Image PageImage(System.Windows.Forms.TabControl tabs, TabPage page)
        {
            if (tabs.ImageList == null)
                return null;
            if (page.ImageIndex >= 0 && page.ImageIndex < tabs.ImageList.Images.Count)
                return tabs.ImageList.Images[page.ImageIndex];
            if (!string.IsNullOrEmpty(page.ImageKey) && tabs.ImageList.Images.ContainsKey(page.ImageKey))
                return tabs.ImageList.Images[page.ImageKey];
            return null;
        }
    }

    /// <summary>
    /// A tab control whose heads show their page's image from ImageList above its text: the
    /// selected head is filled with SelectedBackColor, marked by a LineColor bar on its outer edge
    /// and has its text in SelectedTextForeColor; the others in UnSelectedTextForeColor.
    /// </summary>
    public class ImageTabControl : System.Windows.Forms.TabControl
    {
        private Color _lineColor = Color.FromArgb(51, 162, 255);
        private Color _selectedBackColor = Color.FromArgb(248, 248, 248);
        private Color _selectedTextForeColor = Color.FromArgb(254, 255, 255);
        private Color _unSelectedTextForeColor = Color.FromArgb(159, 162, 168);

        public ImageTabControl()
        {
            DrawMode = TabDrawMode.OwnerDrawFixed;
        }

        public Color LineColor { get { return _lineColor; } set { _lineColor = value; Invalidate(); } }
        public Color SelectedBackColor { get { return _selectedBackColor; } set { _selectedBackColor = value; Invalidate(); } }
        public Color SelectedTextForeColor { get { return _selectedTextForeColor; } set { _selectedTextForeColor = value; Invalidate(); } }
        public Color UnSelectedTextForeColor { get { return _unSelectedTextForeColor; } set { _unSelectedTextForeColor = value; Invalidate(); } }

        protected override void OnDrawItem(DrawItemEventArgs e)
        {
            if (e.Index < 0 || e.Index >= TabPages.Count)
                return;
            var g = e.Graphics;
            var page = TabPages[e.Index];
            var r = GetTabRect(e.Index);
            bool selected = e.Index == SelectedIndex;
            using (var b = new SolidBrush(selected ? _selectedBackColor : (Parent != null ? Parent.BackColor : SystemColors.Control)))
                g.FillRectangle(b, r);
            if (selected)
            {
                Rectangle bar;
                switch (Alignment)
                {
                    case TabAlignment.Left: bar = new Rectangle(r.X, r.Y, 3, r.Height); break;
                    case TabAlignment.Right: bar = new Rectangle(r.Right - 3, r.Y, 3, r.Height); break;
                    case TabAlignment.Bottom: bar = new Rectangle(r.X, r.Bottom - 3, r.Width, 3); break;
                    default: bar = new Rectangle(r.X, r.Y, r.Width, 3); break;
                }
                using (var b = new SolidBrush(_lineColor))
                    g.FillRectangle(b, bar);
            }
            var image = TabPainter.PageImage(this, page);
            var textBox = r;
            if (image != null)
            {
                bool withText = !string.IsNullOrEmpty(page.Text);
                int top = withText ? r.Y + 3 : r.Y + (r.Height - image.Height) / 2;
                g.DrawImage(image, new Rectangle(r.X + (r.Width - image.Width) / 2, top, image.Width, image.Height));
                textBox = new Rectangle(r.X, top + image.Height, r.Width, Math.Max(0, r.Bottom - top - image.Height));
            }
            TextRenderer.DrawText(g, page.Text, Font, textBox, selected ? _selectedTextForeColor : _unSelectedTextForeColor,
                TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
        }
    }

    /// <summary>
    /// A tab control with flat coloured heads: HeaderBackColor and HeaderForeColor, or
    /// HeaderSelectedBackColor and HeaderSelectedForeColor for the selected one, framed by
    /// HeaderBorderColor, with image and text in HeaderFont placed by HeaderAlignment.
    /// </summary>
    public class FlatColoredTabControl : System.Windows.Forms.TabControl
    {
        private ContentAlignment _headerAlignment = ContentAlignment.MiddleCenter;
        private Color _headerBackColor = Color.White;
        private Color _headerBorderColor = Color.FromArgb(215, 231, 253);
        private Color _headerForeColor = Color.FromArgb(204, 227, 255);
        private Color _headerSelectedBackColor = Color.FromArgb(234, 242, 254);
        private Color _headerSelectedForeColor = Color.FromArgb(0, 97, 213);
        private Font _headerFont;

        public FlatColoredTabControl()
        {
            DrawMode = TabDrawMode.OwnerDrawFixed;
            _headerFont = Font;
        }

        [DefaultValue(ContentAlignment.MiddleCenter)]
        public ContentAlignment HeaderAlignment { get { return _headerAlignment; } set { _headerAlignment = value; Invalidate(); } }
        public Color HeaderBackColor { get { return _headerBackColor; } set { _headerBackColor = value; Invalidate(); } }
        public Color HeaderBorderColor { get { return _headerBorderColor; } set { _headerBorderColor = value; Invalidate(); } }
        public Color HeaderForeColor { get { return _headerForeColor; } set { _headerForeColor = value; Invalidate(); } }
        public Color HeaderSelectedBackColor { get { return _headerSelectedBackColor; } set { _headerSelectedBackColor = value; Invalidate(); } }
        public Color HeaderSelectedForeColor { get { return _headerSelectedForeColor; } set { _headerSelectedForeColor = value; Invalidate(); } }
        public Font HeaderFont { get { return _headerFont; } set { _headerFont = value ?? Font; Invalidate(); } }

        private static TextFormatFlags Flags(ContentAlignment a)
        {
            var flags = TextFormatFlags.EndEllipsis | TextFormatFlags.SingleLine;
            switch (a)
            {
                case ContentAlignment.TopLeft: case ContentAlignment.MiddleLeft: case ContentAlignment.BottomLeft: flags |= TextFormatFlags.Left; break;
                case ContentAlignment.TopRight: case ContentAlignment.MiddleRight: case ContentAlignment.BottomRight: flags |= TextFormatFlags.Right; break;
                default: flags |= TextFormatFlags.HorizontalCenter; break;
            }
            switch (a)
            {
                case ContentAlignment.TopLeft: case ContentAlignment.TopCenter: case ContentAlignment.TopRight: flags |= TextFormatFlags.Top; break;
                case ContentAlignment.BottomLeft: case ContentAlignment.BottomCenter: case ContentAlignment.BottomRight: flags |= TextFormatFlags.Bottom; break;
                default: flags |= TextFormatFlags.VerticalCenter; break;
            }
            return flags;
        }

        protected override void OnDrawItem(DrawItemEventArgs e)
        {
            if (e.Index < 0 || e.Index >= TabPages.Count)
                return;
            var g = e.Graphics;
            var page = TabPages[e.Index];
            var r = GetTabRect(e.Index);
            bool selected = e.Index == SelectedIndex;
            using (var b = new SolidBrush(selected ? _headerSelectedBackColor : _headerBackColor))
                g.FillRectangle(b, r);
            using (var p = new Pen(_headerBorderColor))
                g.DrawRectangle(p, r.X, r.Y, r.Width - 1, r.Height - 1);
            var content = Rectangle.Inflate(r, -4, -2);
            var image = TabPainter.PageImage(this, page);
            if (image != null)
            {
                g.DrawImage(image, new Rectangle(content.X, content.Y + (content.Height - image.Height) / 2, image.Width, image.Height));
                content = new Rectangle(content.X + image.Width + 4, content.Y, Math.Max(0, content.Width - image.Width - 4), content.Height);
            }
            TextRenderer.DrawText(g, page.Text, _headerFont, content, selected ? _headerSelectedForeColor : _headerForeColor, Flags(_headerAlignment));
        }
    }
}
