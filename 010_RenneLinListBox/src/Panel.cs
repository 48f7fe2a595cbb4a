using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace RenneLin.Panel
{
    using System.Windows.Forms;

    /// <summary>
    /// A panel with a header bar. A click on the header collapses the panel to the header alone or
    /// opens it again to ExpandedSize (when Expander is on), then raises HeaderClick.
    /// </summary>
    public class ExpandCollapsePanel : System.Windows.Forms.Panel
    {
        /// <summary>Which corners of the outline are rounded.</summary>
        public enum RoundRectTypes
        {
            /// <summary>All four corners.</summary>
            All,
            /// <summary>All four corners.</summary>
            All_Corners_Round,
            /// <summary>All four corners.</summary>
            BOTH,
            /// <summary>The top and the bottom corners, that is all four.</summary>
            TopsBottoms,
            /// <summary>The two top corners.</summary>
            Top,
            /// <summary>The two top corners.</summary>
            TopOnly,
            /// <summary>The two top corners.</summary>
            TopRound,
            /// <summary>The bottom right corner.</summary>
            RoundBottomRight,
            /// <summary>No rounded corner: a panel between others.</summary>
            Middle,
            /// <summary>No rounded corner: a panel used as an item of a list.</summary>
            Components
        }

        /// <summary>The side of the header an icon sits on.</summary>
        public enum Sides
        {
            Left,
            Right
        }

        /// <summary>Height of the header bar, and of the panel while it is collapsed.</summary>
        private const int HeaderHeight = 25;
        private const int IconSize = 16;

        private bool _expanded = true;
        private bool _expander = true;
        private Size _expandedSize;
        private bool _applyingSize;
        private bool _headerHot;
        private Cursor _bodyCursor;

        private Cursor _expanderCursor = Cursors.Hand;
        private Sides _expanderSide = Sides.Right;
        private Sides _headerIconSide = Sides.Left;
        private string _headerText = "";
        private Color _headerTextColor = Color.Black;
        private Font _headerFont;
        private Color _headerBackColor = Color.WhiteSmoke;
        private bool _headerHasBackColor = true;
        private Image _headerIcon;
        private Image _headerHotIcon;
        private Image _iconExpand;
        private Image _iconCollapse;
        private int _roundCornerRadius = 6;
        private RoundRectTypes _roundCornerType = RoundRectTypes.All;
        private Color _separatorColor = Color.Gray;
        private Color _borderColor = Color.Gray;
        private int _borderWidth = 1;
        private Color _backgroundGradientColor1 = Color.White;
        private Color _backgroundGradientColor2 = Color.White;

        /// <summary>Raised after a click on the header (and after the panel has opened or closed).</summary>
        public event MouseEventHandler HeaderClick;

        public ExpandCollapsePanel()
        {
            SetStyle(ControlStyles.UserPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor, true);
            _headerFont = Font;
            _expandedSize = Size;
            _bodyCursor = base.Cursor;
        }

        /// <summary>True while the panel shows its content; false while only the header shows.</summary>
        [DefaultValue(true)]
        public bool Expanded
        {
            get { return _expanded; }
            set
            {
                _expanded = value;
                ApplyExpandedSize();
                Invalidate();
            }
        }

        /// <summary>The size the panel takes while it is expanded.</summary>
        public Size ExpandedSize
        {
            get { return _expandedSize; }
            set
            {
                _expandedSize = value;
                if (_expanded)
                    ApplyExpandedSize();
            }
        }

        /// <summary>Whether a header click opens and closes the panel (and the expander icon shows).</summary>
        [DefaultValue(true)]
        public bool Expander
        {
            get { return _expander; }
            set { _expander = value; Invalidate(); }
        }

        /// <summary>The cursor shown over the header while Expander is on.</summary>
        public Cursor ExpanderCursor
        {
            get { return _expanderCursor; }
            set { _expanderCursor = value; }
        }

        /// <summary>The side of the header the expand/collapse icon sits on.</summary>
        [DefaultValue(Sides.Right)]
        public Sides ExpanderSide
        {
            get { return _expanderSide; }
            set { _expanderSide = value; Invalidate(); }
        }

        /// <summary>The side of the header HeaderIcon sits on.</summary>
        [DefaultValue(Sides.Left)]
        public Sides HeaderIconSide
        {
            get { return _headerIconSide; }
            set { _headerIconSide = value; Invalidate(); }
        }

        public string HeaderText
        {
            get { return _headerText; }
            set { _headerText = value ?? ""; Invalidate(); }
        }

        public Color HeaderTextColor
        {
            get { return _headerTextColor; }
            set { _headerTextColor = value; Invalidate(); }
        }

        public Font HeaderFont
        {
            get { return _headerFont; }
            set { _headerFont = value ?? Font; Invalidate(); }
        }

        public Color HeaderBackColor
        {
            get { return _headerBackColor; }
            set { _headerBackColor = value; Invalidate(); }
        }

        /// <summary>Whether the header is filled with HeaderBackColor.</summary>
        [DefaultValue(true)]
        public bool HeaderHasBackColor
        {
            get { return _headerHasBackColor; }
            set { _headerHasBackColor = value; Invalidate(); }
        }

        public Image HeaderIcon
        {
            get { return _headerIcon; }
            set { _headerIcon = value; Invalidate(); }
        }

        /// <summary>The header icon shown while the mouse is over the header.</summary>
        public Image HeaderHotIcon
        {
            get { return _headerHotIcon; }
            set { _headerHotIcon = value; Invalidate(); }
        }

        /// <summary>The expander icon shown while the panel is collapsed.</summary>
        public Image IconExpand
        {
            get { return _iconExpand; }
            set { _iconExpand = value; Invalidate(); }
        }

        /// <summary>The expander icon shown while the panel is expanded.</summary>
        public Image IconCollapse
        {
            get { return _iconCollapse; }
            set { _iconCollapse = value; Invalidate(); }
        }

        [DefaultValue(6)]
        public int RoundCornerRadius
        {
            get { return _roundCornerRadius; }
            set { _roundCornerRadius = Math.Max(0, value); Invalidate(); }
        }

        [DefaultValue(RoundRectTypes.All)]
        public RoundRectTypes RoundCornerType
        {
            get { return _roundCornerType; }
            set { _roundCornerType = value; Invalidate(); }
        }

        /// <summary>The line between the header and the content.</summary>
        public Color SeparatorColor
        {
            get { return _separatorColor; }
            set { _separatorColor = value; Invalidate(); }
        }

        public Color BorderColor
        {
            get { return _borderColor; }
            set { _borderColor = value; Invalidate(); }
        }

        [DefaultValue(1)]
        public int BorderWidth
        {
            get { return _borderWidth; }
            set { _borderWidth = Math.Max(0, value); Invalidate(); }
        }

        /// <summary>Top colour of the content's vertical gradient.</summary>
        public Color BackgroundGradientColor1
        {
            get { return _backgroundGradientColor1; }
            set { _backgroundGradientColor1 = value; Invalidate(); }
        }

        /// <summary>Bottom colour of the content's vertical gradient.</summary>
        public Color BackgroundGradientColor2
        {
            get { return _backgroundGradientColor2; }
            set { _backgroundGradientColor2 = value; Invalidate(); }
        }

        /// <summary>The cursor over the content; over the header ExpanderCursor shows instead.</summary>
        public override Cursor Cursor
        {
            get { return base.Cursor; }
            set { _bodyCursor = value; base.Cursor = value; }
        }

        private void ApplyExpandedSize()
        {
            _applyingSize = true;
            try
            {
                if (_expanded)
                    Size = _expandedSize;
                else
                    Height = HeaderHeight;
            }
            finally
            {
                _applyingSize = false;
            }
        }

        protected override void OnSizeChanged(EventArgs e)
        {
            // A size set from outside while expanded becomes the expanded size; while collapsed
            // only the width carries over.
            if (!_applyingSize)
            {
                if (_expanded)
                    _expandedSize = Size;
                else
                    _expandedSize = new Size(Width, _expandedSize.Height);
            }
            base.OnSizeChanged(e);
        }

        private Rectangle HeaderRectangle
        {
            get { return new Rectangle(0, 0, Width, Math.Min(Height, HeaderHeight)); }
        }

        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            if (e.Button == MouseButtons.Left && HeaderRectangle.Contains(e.Location))
            {
                if (_expander)
                    Expanded = !_expanded;
                var handler = HeaderClick;
                if (handler != null)
                    handler(this, e);
            }
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            bool hot = HeaderRectangle.Contains(e.Location);
            if (hot != _headerHot)
            {
                _headerHot = hot;
                base.Cursor = hot && _expander && _expanderCursor != null ? _expanderCursor : _bodyCursor;
                Invalidate(HeaderRectangle);
            }
        }

        protected override void OnMouseLeave(EventArgs e)
        {
            base.OnMouseLeave(e);
            if (_headerHot)
            {
                _headerHot = false;
                base.Cursor = _bodyCursor;
                Invalidate(HeaderRectangle);
            }
        }

        private GraphicsPath Outline(Rectangle r)
        {
            bool tl = false, tr = false, br = false, bl = false;
            switch (_roundCornerType)
            {
                case RoundRectTypes.All:
                case RoundRectTypes.All_Corners_Round:
                case RoundRectTypes.BOTH:
                case RoundRectTypes.TopsBottoms:
                    tl = tr = br = bl = true;
                    break;
                case RoundRectTypes.Top:
                case RoundRectTypes.TopOnly:
                case RoundRectTypes.TopRound:
                    tl = tr = true;
                    break;
                case RoundRectTypes.RoundBottomRight:
                    br = true;
                    break;
            }
            return RenneLinDrawing.RoundRect(r, _roundCornerRadius, tl, tr, br, bl);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            var g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            int inset = _borderWidth / 2;
            var outer = new Rectangle(inset, inset, Width - 1 - 2 * inset, Height - 1 - 2 * inset);
            if (outer.Width <= 0 || outer.Height <= 0)
                return;
            var header = HeaderRectangle;

            using (var path = Outline(outer))
            {
                var oldClip = g.Clip;
                g.SetClip(path, CombineMode.Intersect);

                if (_expanded && Height > HeaderHeight)
                {
                    var body = new Rectangle(0, HeaderHeight, Width, Height - HeaderHeight);
                    using (var b = new LinearGradientBrush(new Rectangle(body.X, body.Y - 1, body.Width, body.Height + 1), _backgroundGradientColor1, _backgroundGradientColor2, LinearGradientMode.Vertical))
                        g.FillRectangle(b, body);
                }

                if (_headerHasBackColor)
                    using (var b = new SolidBrush(_headerBackColor))
                        g.FillRectangle(b, header);

                if (_expanded && Height > HeaderHeight)
                    using (var p = new Pen(_separatorColor))
                        g.DrawLine(p, 0, HeaderHeight - 1, Width, HeaderHeight - 1);

                g.Clip = oldClip;

                if (_borderWidth > 0)
                    using (var p = new Pen(_borderColor, _borderWidth))
                        g.DrawPath(p, path);
            }

            int left = 6, right = Width - 6;
            int iconTop = (header.Height - IconSize) / 2;

            if (_expander)
            {
                var expanderBox = _expanderSide == Sides.Right
                    ? new Rectangle(right - IconSize, iconTop, IconSize, IconSize)
                    : new Rectangle(left, iconTop, IconSize, IconSize);
                var expanderIcon = _expanded ? _iconCollapse : _iconExpand;
                if (expanderIcon != null)
                    g.DrawImage(expanderIcon, expanderBox);
                else
                    RenneLinDrawing.DrawArrow(g, expanderBox, _headerTextColor, _expanded);
                if (_expanderSide == Sides.Right) right -= IconSize + 4; else left += IconSize + 4;
            }

            var icon = _headerHot && _headerHotIcon != null ? _headerHotIcon : _headerIcon;
            if (icon != null)
            {
                var iconBox = _headerIconSide == Sides.Left
                    ? new Rectangle(left, iconTop, IconSize, IconSize)
                    : new Rectangle(right - IconSize, iconTop, IconSize, IconSize);
                g.DrawImage(icon, iconBox);
                if (_headerIconSide == Sides.Left) left += IconSize + 4; else right -= IconSize + 4;
            }

            var textBox = new Rectangle(left, 0, Math.Max(0, right - left), header.Height);
            TextRenderer.DrawText(g, _headerText, _headerFont, textBox, _headerTextColor,
                TextFormatFlags.Left | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | TextFormatFlags.SingleLine);

            base.OnPaint(e);
        }
    }

    /// <summary>A panel framed by a one-pixel border.</summary>
    public class BorderPanel : System.Windows.Forms.Panel
    {
        public BorderPanel()
        {
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid);
        }
    }
}
