// Stand-in for Cyotek's ImageBox control, which no package registry serves.
// A scrollable box that shows an image at a zoom level over a checker grid, lets the user drag
// out a rectangular selection in image coordinates and hands back the selected part of the image.
// Only the members the program uses, with Cyotek's names.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Linq;
using System.Windows.Forms;

namespace Cyotek.Windows.Forms
{
    public enum ImageBoxGridScale { None, Small, Medium, Large }

    public enum ImageBoxBorderStyle { None, FixedSingle, FixedSingleDropShadow, FixedSingleGlowShadow }

    /// <summary>The zoom levels, in percent, that ZoomIn and ZoomOut step through.</summary>
    public class ZoomLevelCollection : IEnumerable<int>
    {
        private readonly List<int> _levels;

        internal ZoomLevelCollection(IEnumerable<int> levels)
        {
            _levels = levels.Distinct().OrderBy(l => l).ToList();
        }

        internal static ZoomLevelCollection Default
        {
            get { return new ZoomLevelCollection(new[] { 7, 10, 15, 20, 25, 30, 50, 70, 100, 150, 200, 300, 400, 500, 600, 700, 800, 1200, 1600 }); }
        }

        internal int NextZoom(int zoomLevel)
        {
            foreach (int l in _levels) if (l > zoomLevel) return l;
            return _levels[_levels.Count - 1];
        }

        internal int PreviousZoom(int zoomLevel)
        {
            for (int i = _levels.Count - 1; i >= 0; i--) if (_levels[i] < zoomLevel) return _levels[i];
            return _levels[0];
        }

        public IEnumerator<int> GetEnumerator() { return _levels.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    public class ImageBox : ScrollableControl
    {
        private Image _image;
        private int _zoom = 100;
        private RectangleF _selectionRegion = RectangleF.Empty;
        private readonly ZoomLevelCollection _zoomLevels = ZoomLevelCollection.Default;
        private BorderStyle _borderStyle = BorderStyle.FixedSingle;
        private int _gridCellSize = 8;
        private Color _gridColor = Color.Gainsboro;
        private ImageBoxGridScale _gridScale = ImageBoxGridScale.Small;
        private Color _imageBorderColor = SystemColors.ControlDark;
        private ImageBoxBorderStyle _imageBorderStyle = ImageBoxBorderStyle.None;
        private bool _showPixelGrid;
        private int _pixelGridThreshold = 5;
        private bool _alwaysShowHScroll;
        private bool _alwaysShowVScroll;
        private bool _selecting;
        private PointF _selectStart;

        public event EventHandler ZoomChanged;
        public event EventHandler SelectionRegionChanged;
        /// <summary>Raised when the user finishes dragging out a selection.</summary>
        public event EventHandler Selected;

        public ImageBox()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint | ControlStyles.OptimizedDoubleBuffer |
                     ControlStyles.ResizeRedraw | ControlStyles.Selectable, true);
            AllowZoom = true;
            AutoScroll = true;
            BackColor = Color.White;
        }

        [DefaultValue(null)]
        public virtual Image Image
        {
            get { return _image; }
            set
            {
                if (_image == value) return;
                _image = value;
                SelectionRegion = RectangleF.Empty;
                UpdateScrollSize();
                Invalidate();
            }
        }

        /// <summary>Zoom in percent; 100 shows the image at its actual size.</summary>
        [DefaultValue(100)]
        public virtual int Zoom
        {
            get { return _zoom; }
            set
            {
                int z = Math.Max(1, Math.Min(3500, value));
                if (_zoom == z) return;
                _zoom = z;
                UpdateScrollSize();
                Invalidate();
                OnZoomChanged(EventArgs.Empty);
            }
        }

        [Browsable(false)]
        public virtual ZoomLevelCollection ZoomLevels
        {
            get { return _zoomLevels; }
        }

        [DefaultValue(true)]
        public virtual bool AllowZoom { get; set; }

        /// <summary>A left click zooms in and a right click zooms out.</summary>
        [DefaultValue(false)]
        public virtual bool AllowClickZoom { get; set; }

        [DefaultValue(false)]
        public virtual bool AlwaysShowHScroll { get { return _alwaysShowHScroll; } set { _alwaysShowHScroll = value; UpdateScrollSize(); } }

        [DefaultValue(false)]
        public virtual bool AlwaysShowVScroll { get { return _alwaysShowVScroll; } set { _alwaysShowVScroll = value; UpdateScrollSize(); } }

        [DefaultValue(typeof(BorderStyle), "FixedSingle")]
        public virtual BorderStyle BorderStyle { get { return _borderStyle; } set { _borderStyle = value; Invalidate(); } }

        [DefaultValue(8)]
        public virtual int GridCellSize { get { return _gridCellSize; } set { _gridCellSize = Math.Max(1, value); Invalidate(); } }

        [DefaultValue(typeof(Color), "Gainsboro")]
        public virtual Color GridColor { get { return _gridColor; } set { _gridColor = value; Invalidate(); } }

        [DefaultValue(typeof(ImageBoxGridScale), "Small")]
        public virtual ImageBoxGridScale GridScale { get { return _gridScale; } set { _gridScale = value; Invalidate(); } }

        [DefaultValue(typeof(Color), "ControlDark")]
        public virtual Color ImageBorderColor { get { return _imageBorderColor; } set { _imageBorderColor = value; Invalidate(); } }

        [DefaultValue(typeof(ImageBoxBorderStyle), "None")]
        public virtual ImageBoxBorderStyle ImageBorderStyle { get { return _imageBorderStyle; } set { _imageBorderStyle = value; Invalidate(); } }

        /// <summary>The pixel grid is drawn once an image pixel is at least this many screen pixels wide.</summary>
        [DefaultValue(5)]
        public virtual int PixelGridThreshold { get { return _pixelGridThreshold; } set { _pixelGridThreshold = value; Invalidate(); } }

        [DefaultValue(false)]
        public virtual bool ShowPixelGrid { get { return _showPixelGrid; } set { _showPixelGrid = value; Invalidate(); } }

        /// <summary>The selection, in image coordinates.</summary>
        [Browsable(false)]
        public virtual RectangleF SelectionRegion
        {
            get { return _selectionRegion; }
            set
            {
                if (_selectionRegion == value) return;
                _selectionRegion = value;
                Invalidate();
                OnSelectionRegionChanged(EventArgs.Empty);
            }
        }

        private double ZoomFactor { get { return _zoom / 100.0; } }

        private Size ScaledImageSize
        {
            get
            {
                if (_image == null) return Size.Empty;
                return new Size((int)Math.Round(_image.Width * ZoomFactor), (int)Math.Round(_image.Height * ZoomFactor));
            }
        }

        public virtual void ActualSize() { Zoom = 100; }

        public virtual void ZoomIn() { Zoom = _zoomLevels.NextZoom(Zoom); }

        public virtual void ZoomOut() { Zoom = _zoomLevels.PreviousZoom(Zoom); }

        /// <summary>A copy of the part of the image inside SelectionRegion, or Nothing when nothing of the image is selected.</summary>
        public virtual Image GetSelectedImage()
        {
            if (_image == null || _selectionRegion.IsEmpty) return null;
            Rectangle r = Rectangle.Intersect(Rectangle.Round(_selectionRegion), new Rectangle(Point.Empty, _image.Size));
            if (r.Width <= 0 || r.Height <= 0) return null;
            var result = new Bitmap(r.Width, r.Height);
            using (Graphics g = Graphics.FromImage(result))
            {
                g.InterpolationMode = InterpolationMode.NearestNeighbor;
                g.PixelOffsetMode = PixelOffsetMode.Half;
                g.DrawImage(_image, new Rectangle(0, 0, r.Width, r.Height), r, GraphicsUnit.Pixel);
            }
            return result;
        }

        /// <summary>Where the image's top left corner is drawn, in client coordinates.</summary>
        private Point ImageOrigin
        {
            get
            {
                Size s = ScaledImageSize;
                Rectangle inner = InnerRectangle;
                int x = s.Width < inner.Width ? inner.X + (inner.Width - s.Width) / 2 : inner.X + AutoScrollPosition.X;
                int y = s.Height < inner.Height ? inner.Y + (inner.Height - s.Height) / 2 : inner.Y + AutoScrollPosition.Y;
                return new Point(x, y);
            }
        }

        private Rectangle InnerRectangle
        {
            get
            {
                Rectangle r = ClientRectangle;
                int b = _borderStyle == BorderStyle.None ? 0 : (_borderStyle == BorderStyle.Fixed3D ? 2 : 1);
                r.Inflate(-b, -b);
                return r;
            }
        }

        private PointF PointToImage(Point p)
        {
            Point o = ImageOrigin;
            return new PointF((float)((p.X - o.X) / ZoomFactor), (float)((p.Y - o.Y) / ZoomFactor));
        }

        private void UpdateScrollSize()
        {
            Size s = ScaledImageSize;
            int b = _borderStyle == BorderStyle.None ? 0 : 2;
            int w = s.Width + b, h = s.Height + b;
            if (_alwaysShowHScroll && w <= ClientSize.Width) w = ClientSize.Width + 1;
            if (_alwaysShowVScroll && h <= ClientSize.Height) h = ClientSize.Height + 1;
            AutoScrollMinSize = new Size(w, h);
        }

        protected virtual void OnZoomChanged(EventArgs e) { var h = ZoomChanged; if (h != null) h(this, e); }
        protected virtual void OnSelectionRegionChanged(EventArgs e) { var h = SelectionRegionChanged; if (h != null) h(this, e); }
        protected virtual void OnSelected(EventArgs e) { var h = Selected; if (h != null) h(this, e); }

        protected override void OnResize(EventArgs e)
        {
            UpdateScrollSize();
            base.OnResize(e);
        }

        protected override void OnScroll(ScrollEventArgs se)
        {
            Invalidate();
            base.OnScroll(se);
        }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            if (AllowZoom && (ModifierKeys & Keys.Control) == Keys.Control)
            {
                if (e.Delta > 0) ZoomIn(); else ZoomOut();
                return;
            }
            base.OnMouseWheel(e);
            Invalidate();
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            if (!Focused) Focus();
            if (_image == null) return;
            if (AllowClickZoom && AllowZoom)
            {
                if (e.Button == MouseButtons.Left) ZoomIn();
                else if (e.Button == MouseButtons.Right) ZoomOut();
                return;
            }
            if (e.Button == MouseButtons.Left)
            {
                _selecting = true;
                _selectStart = ClampToImage(PointToImage(e.Location));
                SelectionRegion = RectangleF.Empty;
            }
        }

        protected override void OnMouseMove(MouseEventArgs e)
        {
            base.OnMouseMove(e);
            if (!_selecting) return;
            PointF p = ClampToImage(PointToImage(e.Location));
            SelectionRegion = RectangleF.FromLTRB(Math.Min(_selectStart.X, p.X), Math.Min(_selectStart.Y, p.Y),
                                                 Math.Max(_selectStart.X, p.X), Math.Max(_selectStart.Y, p.Y));
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            if (!_selecting) return;
            _selecting = false;
            if (!_selectionRegion.IsEmpty) OnSelected(EventArgs.Empty);
        }

        private PointF ClampToImage(PointF p)
        {
            return new PointF(Math.Max(0, Math.Min(_image.Width, p.X)), Math.Max(0, Math.Min(_image.Height, p.Y)));
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            g.Clear(BackColor);
            Rectangle inner = InnerRectangle;
            DrawGrid(g, inner);

            if (_image != null)
            {
                Point o = ImageOrigin;
                Size s = ScaledImageSize;
                var dest = new Rectangle(o, s);
                g.SetClip(inner);
                g.InterpolationMode = _zoom > 100 ? InterpolationMode.NearestNeighbor : InterpolationMode.HighQualityBicubic;
                g.PixelOffsetMode = PixelOffsetMode.Half;
                g.DrawImage(_image, dest, new Rectangle(Point.Empty, _image.Size), GraphicsUnit.Pixel);
                g.PixelOffsetMode = PixelOffsetMode.Default;

                if (_showPixelGrid && ZoomFactor >= _pixelGridThreshold)
                {
                    using (var pen = new Pen(Color.FromArgb(128, Color.DimGray)))
                    {
                        for (double x = dest.Left; x <= dest.Right; x += ZoomFactor) g.DrawLine(pen, (float)x, dest.Top, (float)x, dest.Bottom);
                        for (double y = dest.Top; y <= dest.Bottom; y += ZoomFactor) g.DrawLine(pen, dest.Left, (float)y, dest.Right, (float)y);
                    }
                }

                if (_imageBorderStyle != ImageBoxBorderStyle.None)
                    using (var pen = new Pen(_imageBorderColor))
                        g.DrawRectangle(pen, dest.X - 1, dest.Y - 1, dest.Width + 1, dest.Height + 1);

                if (!_selectionRegion.IsEmpty)
                {
                    var sel = new RectangleF((float)(o.X + _selectionRegion.X * ZoomFactor), (float)(o.Y + _selectionRegion.Y * ZoomFactor),
                                             (float)(_selectionRegion.Width * ZoomFactor), (float)(_selectionRegion.Height * ZoomFactor));
                    using (var fill = new SolidBrush(Color.FromArgb(64, SystemColors.Highlight)))
                        g.FillRectangle(fill, sel);
                    using (var pen = new Pen(SystemColors.Highlight) { DashStyle = DashStyle.Dash })
                        g.DrawRectangle(pen, sel.X, sel.Y, sel.Width, sel.Height);
                }
                g.ResetClip();
            }

            if (_borderStyle != BorderStyle.None)
                ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.ControlDark,
                    _borderStyle == BorderStyle.Fixed3D ? ButtonBorderStyle.Inset : ButtonBorderStyle.Solid);
            base.OnPaint(e);
        }

        private void DrawGrid(Graphics g, Rectangle r)
        {
            if (_gridScale == ImageBoxGridScale.None) return;
            int cell = _gridCellSize * (_gridScale == ImageBoxGridScale.Small ? 1 : _gridScale == ImageBoxGridScale.Medium ? 2 : 3);
            using (var b = new SolidBrush(_gridColor))
            {
                for (int y = r.Top, row = 0; y < r.Bottom; y += cell, row++)
                    for (int x = r.Left + (row % 2) * cell; x < r.Right; x += cell * 2)
                        g.FillRectangle(b, x, y, Math.Min(cell, r.Right - x), Math.Min(cell, r.Bottom - y));
            }
        }
    }
}
