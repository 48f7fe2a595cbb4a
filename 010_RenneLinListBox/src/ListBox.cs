using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms.VisualStyles;

namespace RenneLin.ListBox
{
    using System.Windows.Forms;

    /// <summary>
    /// A list that draws each item with its image (the item's property named by ImageMember, shown
    /// at ImageSize) and its text; the selected row gets a rounded SelectedBackColor box framed by
    /// SelectedBorderColor and its text in SelectedFont and SelectedForeColor, the other rows a
    /// RowDividerColor line beneath.
    /// </summary>
    public class ColoredListBox : System.Windows.Forms.ListBox
    {
        private string _imageMember = "";
        private Size _imageSize = new Size(16, 16);
        private Color _rowDividerColor = Color.FromArgb(194, 217, 240);
        private Color _selectedBackColor = Color.FromArgb(234, 242, 254);
        private Color _selectedBorderColor = Color.FromArgb(80, 142, 245);
        private Color _selectedForeColor = Color.FromArgb(0, 97, 213);
        private Font _selectedFont;

        public ColoredListBox()
        {
            DrawMode = DrawMode.OwnerDrawFixed;
            ItemHeight = 22;
            _selectedFont = Font;
        }

        /// <summary>The name of the items' property that holds their image; empty for none.</summary>
        [DefaultValue("")]
        public string ImageMember
        {
            get { return _imageMember; }
            set { _imageMember = value ?? ""; Invalidate(); }
        }

        public Size ImageSize { get { return _imageSize; } set { _imageSize = value; Invalidate(); } }
        public Color RowDividerColor { get { return _rowDividerColor; } set { _rowDividerColor = value; Invalidate(); } }
        public Color SelectedBackColor { get { return _selectedBackColor; } set { _selectedBackColor = value; Invalidate(); } }
        public Color SelectedBorderColor { get { return _selectedBorderColor; } set { _selectedBorderColor = value; Invalidate(); } }
        public Color SelectedForeColor { get { return _selectedForeColor; } set { _selectedForeColor = value; Invalidate(); } }
        public Font SelectedFont { get { return _selectedFont; } set { _selectedFont = value ?? Font; Invalidate(); } }

        private Image ItemImage(object item)
        {
            if (item == null || _imageMember.Length == 0)
                return null;
            var property = TypeDescriptor.GetProperties(item).Find(_imageMember, true);
            return property == null ? null : property.GetValue(item) as Image;
        }

        protected override void OnDrawItem(DrawItemEventArgs e)
        {
            var g = e.Graphics;
            using (var b = new SolidBrush(BackColor))
                g.FillRectangle(b, e.Bounds);
            if (e.Index < 0 || e.Index >= Items.Count)
                return;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            var r = new Rectangle(e.Bounds.X + 1, e.Bounds.Y + 1, e.Bounds.Width - 3, e.Bounds.Height - 3);
            bool selected = (e.State & DrawItemState.Selected) == DrawItemState.Selected;
            if (selected)
            {
                using (var path = RenneLinDrawing.RoundRect(r, 4))
                {
                    using (var b = new SolidBrush(_selectedBackColor))
                        g.FillPath(b, path);
                    using (var p = new Pen(_selectedBorderColor))
                        g.DrawPath(p, path);
                }
            }
            else
            {
                using (var p = new Pen(_rowDividerColor))
                    g.DrawLine(p, r.X, e.Bounds.Bottom - 1, r.Right, e.Bounds.Bottom - 1);
            }

            var item = Items[e.Index];
            int textLeft = r.X + 4;
            var image = ItemImage(item);
            if (image != null)
            {
                g.DrawImage(image, new Rectangle(textLeft, e.Bounds.Y + (e.Bounds.Height - _imageSize.Height) / 2, _imageSize.Width, _imageSize.Height));
                textLeft += _imageSize.Width + 4;
            }
            var textBox = new Rectangle(textLeft, e.Bounds.Y, Math.Max(0, r.Right - textLeft), e.Bounds.Height);
            TextRenderer.DrawText(g, GetItemText(item), selected ? _selectedFont : Font, textBox, selected ? _selectedForeColor : ForeColor,
                TextFormatFlags.Left | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | TextFormatFlags.SingleLine);
        }
    }

    /// <summary>A list whose items carry radio buttons: the selected item is the checked one.</summary>
    public class RadioListBox : System.Windows.Forms.ListBox
    {
        public RadioListBox()
        {
            DrawMode = DrawMode.OwnerDrawFixed;
            SelectionMode = SelectionMode.One;
            ItemHeight = 20;
        }

        protected override void OnDrawItem(DrawItemEventArgs e)
        {
            using (var b = new SolidBrush(BackColor))
                e.Graphics.FillRectangle(b, e.Bounds);
            if (e.Index < 0 || e.Index >= Items.Count)
                return;
            bool selected = (e.State & DrawItemState.Selected) == DrawItemState.Selected;
            var glyph = RadioButtonRenderer.GetGlyphSize(e.Graphics, RadioButtonState.CheckedNormal);
            var at = new Point(e.Bounds.X + 3, e.Bounds.Y + (e.Bounds.Height - glyph.Height) / 2);
            RadioButtonRenderer.DrawRadioButton(e.Graphics, at, selected ? RadioButtonState.CheckedNormal : RadioButtonState.UncheckedNormal);
            var textBox = new Rectangle(at.X + glyph.Width + 4, e.Bounds.Y, Math.Max(0, e.Bounds.Right - at.X - glyph.Width - 4), e.Bounds.Height);
            TextRenderer.DrawText(e.Graphics, GetItemText(Items[e.Index]), Font, textBox, ForeColor,
                TextFormatFlags.Left | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | TextFormatFlags.SingleLine);
        }
    }
}
