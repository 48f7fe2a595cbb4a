using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace RenneLin.ComboBox
{
    using System.Windows.Forms;

    /// <summary>
    /// Drawing shared by the flat combo boxes: the closed box (fill, frame, arrow square, text)
    /// and the rows of the drop-down list.
    /// </summary>
    internal static class FlatComboPainter
    {
        /// <summary>
        /// Sets what every flat combo box starts with (after SetStyle(Styles)): a drop-down list
        /// (the only style Mono lets take a transparent back colour) with owner-drawn rows.
        /// </summary>
        internal const ControlStyles Styles = ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor;

        internal static void Init(System.Windows.Forms.ComboBox box)
        {
            box.DropDownStyle = ComboBoxStyle.DropDownList;
            box.DrawMode = DrawMode.OwnerDrawFixed;
            box.ItemHeight = 20;
        }

        internal static void PaintBox(System.Windows.Forms.ComboBox box, Graphics g, Color fill, Color frame, Color arrowBack, Color arrowFrame, Color arrow, Color text)
        {
            g.SmoothingMode = SmoothingMode.AntiAlias;
            var r = new Rectangle(0, 0, box.Width - 1, box.Height - 1);
            using (var b = new SolidBrush(fill))
                g.FillRectangle(b, r);
            var square = new Rectangle(box.Width - 1 - box.Height + 1, 0, box.Height - 1, box.Height - 1);
            using (var b = new SolidBrush(arrowBack))
                g.FillRectangle(b, square);
            using (var p = new Pen(arrowFrame))
                g.DrawRectangle(p, square);
            RenneLinDrawing.DrawArrow(g, square, arrow, false);
            using (var p = new Pen(frame))
                g.DrawRectangle(p, r);
            var textBox = new Rectangle(5, 0, Math.Max(0, square.X - 7), box.Height);
            string s = box.SelectedIndex >= 0 ? box.GetItemText(box.SelectedItem) : box.Text;
            TextRenderer.DrawText(g, s, box.Font, textBox, box.Enabled ? text : SystemColors.GrayText,
                TextFormatFlags.Left | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | TextFormatFlags.SingleLine);
        }

        internal static void PaintItem(System.Windows.Forms.ComboBox box, DrawItemEventArgs e, Color back, Color selectedBack, Color text, Color line)
        {
            if (e.Index < 0)
                return;
            bool selected = (e.State & DrawItemState.Selected) == DrawItemState.Selected;
            using (var b = new SolidBrush(selected ? selectedBack : back))
                e.Graphics.FillRectangle(b, e.Bounds);
            using (var p = new Pen(line))
                e.Graphics.DrawLine(p, e.Bounds.Left, e.Bounds.Bottom - 1, e.Bounds.Right, e.Bounds.Bottom - 1);
            var textBox = new Rectangle(e.Bounds.X + 4, e.Bounds.Y, Math.Max(0, e.Bounds.Width - 4), e.Bounds.Height);
            TextRenderer.DrawText(e.Graphics, box.GetItemText(box.Items[e.Index]), box.Font, textBox, text,
                TextFormatFlags.Left | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | TextFormatFlags.SingleLine);
        }
    }

    /// <summary>
    /// A flat combo box: a box in BaseColour framed by BorderColour, with an arrow square in
    /// SqaureColour (SqaureHoverColour under the mouse), text in FontColour and LineColour lines
    /// between the rows of the list. StartIndex is the row selected at start.
    /// </summary>
    public class FlatComboBox : System.Windows.Forms.ComboBox
    {
        private Color _baseColour = Color.White;
        private Color _borderColour = Color.FromArgb(234, 242, 254);
        private Color _fontColour = Color.FromArgb(80, 142, 245);
        private Color _lineColour = Color.White;
        private Color _sqaureColour = Color.FromArgb(234, 242, 254);
        private Color _sqaureHoverColour = Color.FromArgb(215, 231, 253);
        private int _startIndex = -1;
        private bool _hover;

        public FlatComboBox()
        {
            SetStyle(FlatComboPainter.Styles, true);
            FlatComboPainter.Init(this);
        }

        public Color BaseColour { get { return _baseColour; } set { _baseColour = value; Invalidate(); } }
        public Color BorderColour { get { return _borderColour; } set { _borderColour = value; Invalidate(); } }
        public Color FontColour { get { return _fontColour; } set { _fontColour = value; Invalidate(); } }
        public Color LineColour { get { return _lineColour; } set { _lineColour = value; Invalidate(); } }
        public Color SqaureColour { get { return _sqaureColour; } set { _sqaureColour = value; Invalidate(); } }
        public Color SqaureHoverColour { get { return _sqaureHoverColour; } set { _sqaureHoverColour = value; Invalidate(); } }

        /// <summary>The row selected when the list is filled; -1 selects none.</summary>
        [DefaultValue(-1)]
        public int StartIndex
        {
            get { return _startIndex; }
            set
            {
                _startIndex = value;
                if (value >= -1 && value < Items.Count)
                    SelectedIndex = value;
            }
        }

        protected override void OnCreateControl()
        {
            base.OnCreateControl();
            if (SelectedIndex < 0 && _startIndex >= 0 && _startIndex < Items.Count)
                SelectedIndex = _startIndex;
        }

        protected override void OnMouseEnter(EventArgs e) { _hover = true; Invalidate(); base.OnMouseEnter(e); }
        protected override void OnMouseLeave(EventArgs e) { _hover = false; Invalidate(); base.OnMouseLeave(e); }

        protected override void OnPaint(PaintEventArgs e)
        {
            var square = _hover ? _sqaureHoverColour : _sqaureColour;
            FlatComboPainter.PaintBox(this, e.Graphics, _baseColour, _borderColour, square, square, _fontColour, _fontColour);
        }

        protected override void OnDrawItem(DrawItemEventArgs e)
        {
            FlatComboPainter.PaintItem(this, e, _baseColour, _sqaureHoverColour, _fontColour, _lineColour);
        }
    }

    /// <summary>
    /// A combo box framed by BoarderColor with an arrow (ArrowColor) in a square of
    /// ArrowBackgroundColor framed by ArrowBoarderColor; the list rows use ItemsForeColor, a
    /// ItemHoverColor back for the row under the mouse, and ItemsLineColor lines between rows.
    /// </summary>
    public class ArrowComboBox : System.Windows.Forms.ComboBox
    {
        private Color _arrowBackgroundColor = Color.Gainsboro;
        private Color _arrowBoarderColor = Color.Gainsboro;
        private Color _arrowColor = Color.FromArgb(80, 142, 245);
        private Color _boarderColor = Color.FromArgb(217, 217, 217);
        private Color _itemHoverColor = Color.FromArgb(93, 181, 255);
        private Color _itemsForeColor = Color.FromArgb(165, 165, 165);
        private Color _itemsLineColor = Color.FromArgb(93, 181, 255);
        private Color _textForeColor = Color.FromArgb(165, 165, 165);

        public ArrowComboBox()
        {
            SetStyle(FlatComboPainter.Styles, true);
            FlatComboPainter.Init(this);
        }

        public Color ArrowBackgroundColor { get { return _arrowBackgroundColor; } set { _arrowBackgroundColor = value; Invalidate(); } }
        public Color ArrowBoarderColor { get { return _arrowBoarderColor; } set { _arrowBoarderColor = value; Invalidate(); } }
        public Color ArrowColor { get { return _arrowColor; } set { _arrowColor = value; Invalidate(); } }
        public Color BoarderColor { get { return _boarderColor; } set { _boarderColor = value; Invalidate(); } }
        public Color ItemHoverColor { get { return _itemHoverColor; } set { _itemHoverColor = value; } }
        public Color ItemsForeColor { get { return _itemsForeColor; } set { _itemsForeColor = value; } }
        public Color ItemsLineColor { get { return _itemsLineColor; } set { _itemsLineColor = value; } }
        public Color TextForeColor { get { return _textForeColor; } set { _textForeColor = value; Invalidate(); } }

        protected override void OnPaint(PaintEventArgs e)
        {
            var fill = BackColor.A == 255 ? BackColor : Color.White;
            FlatComboPainter.PaintBox(this, e.Graphics, fill, _boarderColor, _arrowBackgroundColor, _arrowBoarderColor, _arrowColor, _textForeColor);
        }

        protected override void OnDrawItem(DrawItemEventArgs e)
        {
            var back = BackColor.A == 255 ? BackColor : Color.White;
            bool hot = (e.State & DrawItemState.Selected) == DrawItemState.Selected;
            FlatComboPainter.PaintItem(this, e, back, _itemHoverColor, hot ? Color.White : _itemsForeColor, _itemsLineColor);
        }
    }

    /// <summary>
    /// A combo box filled with BaseBackgroundColor, with text in TextColor, the arrow and the
    /// highlighted row in BaseColor, and LinesColor for the frame and the lines between rows.
    /// </summary>
    public class LinesCombobox : System.Windows.Forms.ComboBox
    {
        private Color _baseBackgroundColor = Color.FromArgb(41, 26, 36);
        private Color _baseColor = Color.White;
        private Color _linesColor = Color.LightGray;
        private Color _textColor = Color.FromArgb(80, 142, 245);

        public LinesCombobox()
        {
            SetStyle(FlatComboPainter.Styles, true);
            FlatComboPainter.Init(this);
        }

        public Color BaseBackgroundColor { get { return _baseBackgroundColor; } set { _baseBackgroundColor = value; Invalidate(); } }
        public Color BaseColor { get { return _baseColor; } set { _baseColor = value; Invalidate(); } }
        public Color LinesColor { get { return _linesColor; } set { _linesColor = value; Invalidate(); } }
        public Color TextColor { get { return _textColor; } set { _textColor = value; Invalidate(); } }

        protected override void OnPaint(PaintEventArgs e)
        {
            FlatComboPainter.PaintBox(this, e.Graphics, _baseBackgroundColor, _linesColor, _baseBackgroundColor, _linesColor, _baseColor, _textColor);
        }

        protected override void OnDrawItem(DrawItemEventArgs e)
        {
            bool selected = (e.State & DrawItemState.Selected) == DrawItemState.Selected;
            FlatComboPainter.PaintItem(this, e, _baseBackgroundColor, _baseColor, selected ? _baseBackgroundColor : _textColor, _linesColor);
        }
    }

    /// <summary>A flat, owner-drawn drop-down list in the program's blue and white.</summary>
    public class PrireLorCombobox : System.Windows.Forms.ComboBox
    {
        public PrireLorCombobox()
        {
            SetStyle(FlatComboPainter.Styles, true);
            FlatComboPainter.Init(this);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            FlatComboPainter.PaintBox(this, e.Graphics, Color.White, Color.FromArgb(191, 216, 252), Color.FromArgb(234, 242, 254), Color.FromArgb(191, 216, 252), Color.FromArgb(0, 97, 213), ForeColor);
        }

        protected override void OnDrawItem(DrawItemEventArgs e)
        {
            FlatComboPainter.PaintItem(this, e, Color.White, Color.FromArgb(234, 242, 254), ForeColor, Color.FromArgb(234, 242, 254));
        }
    }
}
