// Stand-in for the ImageListView gallery control, which no package registry serves.
// Shows image files or web images as thumbnails (Thumbnails view), as one large image above a
// strip of thumbnails (Gallery view) or as one large image beside its details (Pane view).
// Images load in the background through an item adaptor (files by path, web images by URI).
// Only the members the program uses, with the library's names.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Net;
using System.Threading.Tasks;
using System.Windows.Forms;

namespace ADVImageListView
{
    public enum View { Thumbnails, Gallery, Pane }

    /// <summary>Reads the image an item's key stands for.</summary>
    public abstract class ImageListViewItemAdaptor
    {
        public abstract Image GetImage(object key);
    }

    public static class ImageListViewItemAdaptors
    {
        /// <summary>Items whose key is a path on disk.</summary>
        public class FileSystemAdaptor : ImageListViewItemAdaptor
        {
            public override Image GetImage(object key)
            {
                // Read into memory so the file is not kept open.
                using (var ms = new MemoryStream(File.ReadAllBytes(Convert.ToString(key))))
                    return new Bitmap(Image.FromStream(ms));
            }
        }

        /// <summary>Items whose key is a URI (http, https or file).</summary>
        public class URIAdaptor : ImageListViewItemAdaptor
        {
            public override Image GetImage(object key)
            {
                var uri = new Uri(Convert.ToString(key));
                if (uri.IsFile) return new FileSystemAdaptor().GetImage(uri.LocalPath);
                using (var wc = new WebClient())
                using (var ms = new MemoryStream(wc.DownloadData(uri)))
                    return new Bitmap(Image.FromStream(ms));
            }
        }
    }

    public class ImageListViewItem
    {
        internal ImageListViewItem(object key, string text, ImageListViewItemAdaptor adaptor)
        {
            VirtualItemKey = key;
            Text = text;
            Adaptor = adaptor;
        }

        internal object VirtualItemKey { get; private set; }
        internal string Text { get; private set; }
        internal ImageListViewItemAdaptor Adaptor { get; private set; }
        /// <summary>The loaded image, Nothing until loaded or when it could not be read.</summary>
        internal Image Image { get; set; }
        internal string Error { get; set; }
        internal bool Selected { get; set; }
        internal bool Loading { get; set; }
    }

    public class ImageListViewItemCollection : IEnumerable<ImageListViewItem>
    {
        private readonly List<ImageListViewItem> _items = new List<ImageListViewItem>();
        private readonly ImageListView _owner;

        internal ImageListViewItemCollection(ImageListView owner) { _owner = owner; }

        internal int Count { get { return _items.Count; } }
        internal ImageListViewItem this[int index] { get { return _items[index]; } }

        /// <summary>Adds the image file at filename.</summary>
        public void Add(string filename)
        {
            Add(filename, Path.GetFileName(filename), new ImageListViewItemAdaptors.FileSystemAdaptor());
        }

        /// <summary>Adds an item whose image the adaptor reads from key.</summary>
        public void Add(object key, string text, ImageListViewItemAdaptor adaptor)
        {
            if (key == null) throw new ArgumentNullException("key");
            if (adaptor == null) throw new ArgumentNullException("adaptor");
            if (!_owner.AllowDuplicateFileNames && _items.Exists(i => Equals(i.VirtualItemKey, key))) return;
            var item = new ImageListViewItem(key, text, adaptor);
            _items.Add(item);
            _owner.ItemAdded(item);
        }

        public IEnumerator<ImageListViewItem> GetEnumerator() { return _items.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    public class ImageListView : Control
    {
        private readonly VScrollBar _scroll = new VScrollBar { Dock = DockStyle.Right };
        private View _view = View.Thumbnails;
        private BorderStyle _borderStyle = BorderStyle.Fixed3D;

        public ImageListView()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint | ControlStyles.OptimizedDoubleBuffer |
                     ControlStyles.ResizeRedraw | ControlStyles.Selectable, true);
            Items = new ImageListViewItemCollection(this);
            ThumbnailSize = new Size(96, 96);
            BackColor = SystemColors.Window;
            _scroll.ValueChanged += (s, e) => Invalidate();
            Controls.Add(_scroll);
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public ImageListViewItemCollection Items { get; private set; }

        public View View { get { return _view; } set { _view = value; UpdateScroll(); Invalidate(); } }
        public BorderStyle BorderStyle { get { return _borderStyle; } set { _borderStyle = value; Invalidate(); } }
        private Size ThumbnailSize { get; set; }
        public bool AllowDuplicateFileNames { get; set; }
        /// <summary>Scrolls by whole rows of thumbnails.</summary>
        public bool IntegralScroll { get; set; }
        public Font ColumnHeaderFont { get; set; }
        public Font GroupHeaderFont { get; set; }
        /// <summary>Kept for the designer: thumbnails are cached in memory only.</summary>
        public string PersistentCacheDirectory { get; set; }
        public long PersistentCacheSize { get; set; }
        /// <summary>Kept for the designer: images are read with GDI+.</summary>
        public bool UseWIC { get; set; }

        private Size Cell { get { return new Size(ThumbnailSize.Width + 12, ThumbnailSize.Height + Font.Height + 14); } }

        internal void ItemAdded(ImageListViewItem item)
        {
            item.Loading = true;
            Task.Run(() =>
            {
                try { item.Image = item.Adaptor.GetImage(item.VirtualItemKey); }
                catch (Exception ex) { item.Error = ex.Message; }
                item.Loading = false;
            }).ContinueWith(t => { if (!IsDisposed && IsHandleCreated) BeginInvoke((Action)Invalidate); }, TaskScheduler.Default);
            if (Items.Count == 1) item.Selected = true;
            UpdateScroll();
            Invalidate();
        }

        private ImageListViewItem SelectedItem
        {
            get { foreach (var i in Items) if (i.Selected) return i; return Items.Count > 0 ? Items[0] : null; }
        }

        /// <summary>The area the thumbnails are laid out in, for the current view.</summary>
        private Rectangle ThumbArea
        {
            get
            {
                int w = ClientSize.Width - (_scroll.Visible ? _scroll.Width : 0);
                switch (_view)
                {
                    case View.Gallery: return new Rectangle(0, ClientSize.Height - Cell.Height, w, Cell.Height);
                    case View.Pane: return new Rectangle(0, 0, Math.Min(w, Cell.Width + 4), ClientSize.Height);
                    default: return new Rectangle(0, 0, w, ClientSize.Height);
                }
            }
        }

        private int Columns { get { return _view == View.Gallery ? int.MaxValue : Math.Max(1, ThumbArea.Width / Cell.Width); } }

        private void UpdateScroll()
        {
            int rows = _view == View.Gallery ? 1 : (Items.Count + Columns - 1) / Columns;
            int visibleRows = Math.Max(1, ThumbArea.Height / Cell.Height);
            _scroll.Visible = rows > visibleRows;
            _scroll.Maximum = Math.Max(0, (rows - 1) * Cell.Height);
            _scroll.SmallChange = IntegralScroll ? Cell.Height : 16;
            _scroll.LargeChange = IntegralScroll ? visibleRows * Cell.Height : ThumbArea.Height;
        }

        private Rectangle CellBounds(int index)
        {
            Rectangle a = ThumbArea;
            if (_view == View.Gallery) return new Rectangle(a.X + index * Cell.Width, a.Y, Cell.Width, Cell.Height);
            int cols = Columns;
            return new Rectangle(a.X + (index % cols) * Cell.Width, a.Y + (index / cols) * Cell.Height - (_scroll.Visible ? _scroll.Value : 0), Cell.Width, Cell.Height);
        }

        protected override void OnResize(EventArgs e) { UpdateScroll(); base.OnResize(e); }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            Focus();
            for (int i = 0; i < Items.Count; i++)
            {
                if (!CellBounds(i).Contains(e.Location)) continue;
                foreach (var it in Items) it.Selected = false;
                Items[i].Selected = true;
                Invalidate();
                return;
            }
        }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            if (_scroll.Visible)
                _scroll.Value = Math.Max(0, Math.Min(_scroll.Maximum - _scroll.LargeChange + 1, _scroll.Value - Math.Sign(e.Delta) * _scroll.SmallChange));
            base.OnMouseWheel(e);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            g.Clear(BackColor);
            Rectangle area = ThumbArea;
            g.SetClip(area);
            for (int i = 0; i < Items.Count; i++)
            {
                Rectangle cell = CellBounds(i);
                if (!cell.IntersectsWith(area)) continue;
                var item = Items[i];
                if (item.Selected) g.FillRectangle(SystemBrushes.Highlight, Rectangle.Inflate(cell, -2, -2));
                var box = new Rectangle(cell.X + 6, cell.Y + 6, ThumbnailSize.Width, ThumbnailSize.Height);
                DrawImageFit(g, item, box);
                TextRenderer.DrawText(g, item.Text, Font, new Rectangle(cell.X + 2, box.Bottom + 2, cell.Width - 4, Font.Height + 2),
                    item.Selected ? SystemColors.HighlightText : ForeColor, TextFormatFlags.HorizontalCenter | TextFormatFlags.EndEllipsis | TextFormatFlags.SingleLine);
            }
            g.ResetClip();

            var selected = SelectedItem;
            if (_view != View.Thumbnails && selected != null)
            {
                int w = ClientSize.Width - (_scroll.Visible ? _scroll.Width : 0);
                Rectangle big = _view == View.Gallery
                    ? new Rectangle(4, 4, w - 8, area.Top - 8)
                    : new Rectangle(area.Right + 4, 4, w - area.Right - 8, ClientSize.Height - 8 - 3 * Font.Height);
                DrawImageFit(g, selected, big);
                if (_view == View.Pane)
                {
                    string details = selected.Text + Environment.NewLine + Convert.ToString(selected.VirtualItemKey) +
                        (selected.Image != null ? Environment.NewLine + selected.Image.Width + " x " + selected.Image.Height : string.Empty);
                    TextRenderer.DrawText(g, details, Font, new Rectangle(big.X, big.Bottom + 2, big.Width, 3 * Font.Height), ForeColor, TextFormatFlags.EndEllipsis);
                }
            }
            if (_borderStyle != BorderStyle.None)
                ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.ControlDark, _borderStyle == BorderStyle.Fixed3D ? ButtonBorderStyle.Inset : ButtonBorderStyle.Solid);
            base.OnPaint(e);
        }

        private void DrawImageFit(Graphics g, ImageListViewItem item, Rectangle box)
        {
            if (box.Width <= 0 || box.Height <= 0) return;
            Image img = item.Image;
            if (img == null)
            {
                g.DrawRectangle(SystemPens.ControlDark, box);
                string note = item.Loading ? "Loading..." : (item.Error ?? string.Empty);
                TextRenderer.DrawText(g, note, Font, box, SystemColors.GrayText, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.WordBreak);
                return;
            }
            float scale = Math.Min(1f, Math.Min(box.Width / (float)img.Width, box.Height / (float)img.Height));
            int w = Math.Max(1, (int)(img.Width * scale)), h = Math.Max(1, (int)(img.Height * scale));
            g.DrawImage(img, box.X + (box.Width - w) / 2, box.Y + (box.Height - h) / 2, w, h);
        }
    }
}
