// Stand-in for the WinControls ListView library (ContainerListView / TreeListView), which no
// package registry serves. A list with column headers whose rows are tree nodes: each node has
// its text in the first column and its SubItems in the next ones, an optional check box and
// image, and child nodes that open and close with the +/- box. Only the members the program uses.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace WinControls.ListView.Enums
{
    public enum BorderStyleType { None, FixedSingle, Fixed3D }
}

namespace WinControls.ListView
{
    using WinControls.ListView.Enums;

    /// <summary>A column of the list.</summary>
    public class ContainerColumnHeader : Component
    {
        private int _width = 90;
        public string Text { get; set; } = "ColumnHeader";
        public int Width { get { return _width; } set { _width = Math.Max(0, value); if (ListView != null) ListView.Invalidate(); } }
        public Font Font { get; set; }
        public Color ForeColor { get; set; } = SystemColors.ControlText;
        internal ContainerListView ListView { get; set; }
    }

    public class ContainerColumnHeaderCollection : List<ContainerColumnHeader>
    {
        private readonly ContainerListView _owner;
        internal ContainerColumnHeaderCollection(ContainerListView owner) { _owner = owner; }

        public new void Add(ContainerColumnHeader column) { column.ListView = _owner; base.Add(column); _owner.Invalidate(); }

        public new void AddRange(IEnumerable<ContainerColumnHeader> columns) { foreach (var c in columns) Add(c); }
    }

    /// <summary>The texts shown in the columns after the first.</summary>
    public class SubItemCollection : List<string>
    {
        private readonly TreeListNode _owner;
        internal SubItemCollection(TreeListNode owner) { _owner = owner; }
        public new void Add(string text) { base.Add(text ?? string.Empty); _owner.Refresh(); }
    }

    public class TreeListNodeCollection : IEnumerable<TreeListNode>
    {
        private readonly List<TreeListNode> _items = new List<TreeListNode>();
        private readonly TreeListNode _ownerNode;
        private readonly TreeListView _ownerView;

        internal TreeListNodeCollection(TreeListNode ownerNode, TreeListView ownerView) { _ownerNode = ownerNode; _ownerView = ownerView; }

        internal int Count { get { return _items.Count; } }

        public TreeListNode Add(TreeListNode node)
        {
            if (node == null) throw new ArgumentNullException("node");
            if (node.ParentCollection != null) node.ParentCollection.Remove(node);
            node.Parent = _ownerNode;
            node.ParentCollection = this;
            node.SetListView(ListView);
            _items.Add(node);
            Changed();
            return node;
        }

        internal void Remove(TreeListNode node)
        {
            if (!_items.Remove(node)) return;
            node.Parent = null;
            node.ParentCollection = null;
            node.SetListView(null);
            Changed();
        }

        internal TreeListView ListView { get { return _ownerView ?? (_ownerNode != null ? _ownerNode.ListView : null); } }

        private void Changed() { var lv = ListView; if (lv != null) lv.NodesChanged(); }

        public IEnumerator<TreeListNode> GetEnumerator() { return _items.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    /// <summary>One row of the tree list.</summary>
    public class TreeListNode
    {
        private string _text = string.Empty;
        private bool _checked;
        private bool _expanded;
        private int _imageIndex = -1;

        public TreeListNode()
        {
            SubItems = new SubItemCollection(this);
            Nodes = new TreeListNodeCollection(this, null);
        }

        public string Text { get { return _text; } set { _text = value ?? string.Empty; Refresh(); } }
        public SubItemCollection SubItems { get; private set; }
        public TreeListNodeCollection Nodes { get; private set; }
        internal TreeListNode Parent { get; set; }
        internal TreeListView ListView { get; private set; }
        public int ImageIndex { get { return _imageIndex; } set { _imageIndex = value; Refresh(); } }
        public bool Checked { get { return _checked; } set { _checked = value; Refresh(); } }
        internal bool IsExpanded { get { return _expanded; } }
        internal bool Selected { get; set; }
        internal TreeListNodeCollection ParentCollection { get; set; }

        internal int Level { get { int l = 0; for (var p = Parent; p != null; p = p.Parent) l++; return l; } }

        internal void Expand() { _expanded = true; if (ListView != null) ListView.NodesChanged(); }
        internal void Collapse() { _expanded = false; if (ListView != null) ListView.NodesChanged(); }

        internal void SetListView(TreeListView lv)
        {
            ListView = lv;
            foreach (var n in Nodes) n.SetListView(lv);
        }

        internal void Refresh() { if (ListView != null) ListView.Invalidate(); }

        public override string ToString() { return Text; }
    }

    /// <summary>The list part: columns, rows, grid lines, scrolling.</summary>
    public class ContainerListView : Control
    {
        public enum GridLineSelections { None, Horizontal, Vertical, Both }

        private BorderStyleType _borderStyle = BorderStyleType.Fixed3D;
        private int _rowHeight = 18;
        protected readonly VScrollBar VScroll;

        public ContainerListView()
        {
            SetStyle(ControlStyles.AllPaintingInWmPaint | ControlStyles.UserPaint | ControlStyles.OptimizedDoubleBuffer |
                     ControlStyles.ResizeRedraw | ControlStyles.Selectable, true);
            Columns = new ContainerColumnHeaderCollection(this);
            BackColor = SystemColors.Window;
            VScroll = new VScrollBar { Dock = DockStyle.Right, Visible = false };
            VScroll.ValueChanged += (s, e) => Invalidate();
            Controls.Add(VScroll);
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public ContainerColumnHeaderCollection Columns { get; private set; }

        public BorderStyleType BorderStyle { get { return _borderStyle; } set { _borderStyle = value; Invalidate(); } }
        public GridLineSelections GridLines { get; set; }
        public bool CheckBoxes { get; set; }
        public ItemActivation CheckBoxSelection { get; set; } = ItemActivation.Standard;
        public bool MultiSelect { get; set; }
        public bool ColumnSortColorEnabled { get; set; }
        public bool AllowDefaultDragDrop { get; set; }
        public ImageList ImageList { get; set; }
        public int RowHeight { get { return _rowHeight; } set { _rowHeight = Math.Max(4, value); UpdateScroll(); Invalidate(); } }

        protected int HeaderHeight { get { return Font.Height + 6; } }
        protected virtual int RowCount { get { return 0; } }
        protected int FirstRow { get { return VScroll.Visible ? VScroll.Value : 0; } }

        protected void UpdateScroll()
        {
            int visible = Math.Max(1, (ClientSize.Height - HeaderHeight) / _rowHeight);
            int rows = RowCount;
            VScroll.Visible = rows > visible;
            VScroll.Maximum = Math.Max(0, rows - 1);
            VScroll.LargeChange = visible;
            if (VScroll.Value > Math.Max(0, rows - visible)) VScroll.Value = Math.Max(0, rows - visible);
        }

        protected override void OnResize(EventArgs e) { UpdateScroll(); base.OnResize(e); }

        protected override void OnMouseWheel(MouseEventArgs e)
        {
            if (VScroll.Visible)
            {
                int v = VScroll.Value - Math.Sign(e.Delta) * 3;
                VScroll.Value = Math.Max(0, Math.Min(VScroll.Maximum - VScroll.LargeChange + 1, v));
            }
            base.OnMouseWheel(e);
        }

        protected void PaintHeaderAndBorder(Graphics g)
        {
            int x = 0;
            var hr = new Rectangle(0, 0, ClientSize.Width, HeaderHeight);
            g.FillRectangle(SystemBrushes.Control, hr);
            foreach (var c in Columns)
            {
                var r = new Rectangle(x, 0, c.Width, HeaderHeight);
                TextRenderer.DrawText(g, c.Text, c.Font ?? Font, Rectangle.Inflate(r, -3, 0), c.ForeColor,
                    TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | TextFormatFlags.SingleLine);
                g.DrawLine(SystemPens.ControlDark, r.Right - 1, 2, r.Right - 1, HeaderHeight - 3);
                x += c.Width;
            }
            g.DrawLine(SystemPens.ControlDark, 0, HeaderHeight - 1, ClientSize.Width, HeaderHeight - 1);
            if (_borderStyle != BorderStyleType.None)
                ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.ControlDark,
                    _borderStyle == BorderStyleType.Fixed3D ? ButtonBorderStyle.Inset : ButtonBorderStyle.Solid);
        }
    }

    /// <summary>A ContainerListView whose rows are a tree of TreeListNode.</summary>
    public class TreeListView : ContainerListView
    {
        private const int Indent = 16;
        private readonly List<TreeListNode> _rows = new List<TreeListNode>();


        public TreeListView()
        {
            Nodes = new TreeListNodeCollection(null, this);
            DefaultImageIndex = -1;
            DefaultSelectedImageIndex = -1;
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public TreeListNodeCollection Nodes { get; private set; }

        public int DefaultImageIndex { get; set; }
        public int DefaultSelectedImageIndex { get; set; }

        private TreeListNode SelectedNode
        {
            get { TreeListNode found = null; Walk(Nodes, n => { if (found == null && n.Selected) found = n; }); return found; }
        }

        private static void Walk(IEnumerable<TreeListNode> nodes, Action<TreeListNode> a)
        {
            foreach (var n in nodes) { a(n); Walk(n.Nodes, a); }
        }

        protected override int RowCount { get { return _rows.Count; } }

        internal void NodesChanged()
        {
            _rows.Clear();
            AddRows(Nodes);
            UpdateScroll();
            Invalidate();
        }

        private void AddRows(IEnumerable<TreeListNode> nodes)
        {
            foreach (var n in nodes) { _rows.Add(n); if (n.IsExpanded) AddRows(n.Nodes); }
        }

        private TreeListNode RowAt(Point p, out Rectangle rowRect)
        {
            rowRect = Rectangle.Empty;
            if (p.Y < HeaderHeight) return null;
            int i = FirstRow + (p.Y - HeaderHeight) / RowHeight;
            if (i < 0 || i >= _rows.Count) return null;
            rowRect = new Rectangle(0, HeaderHeight + (i - FirstRow) * RowHeight, ClientSize.Width, RowHeight);
            return _rows[i];
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            base.OnMouseDown(e);
            Focus();
            Rectangle rr;
            var node = RowAt(e.Location, out rr);
            if (node == null || e.Button != MouseButtons.Left) return;
            int x = node.Level * Indent + 2;
            if (node.Nodes.Count > 0 && e.X >= x && e.X < x + Indent)
            {
                if (node.IsExpanded) node.Collapse(); else node.Expand();
                return;
            }
            x += Indent;
            if (CheckBoxes && e.X >= x && e.X < x + Indent)
            {
                node.Checked = !node.Checked;
                return;
            }
            if (!(MultiSelect && (ModifierKeys & Keys.Control) == Keys.Control))
                Walk(Nodes, n => n.Selected = false);
            node.Selected = !(MultiSelect && (ModifierKeys & Keys.Control) == Keys.Control && node.Selected);
            Invalidate();
        }

        protected override void OnDoubleClick(EventArgs e)
        {
            var node = SelectedNode;
            if (node != null && node.Nodes.Count > 0) { if (node.IsExpanded) node.Collapse(); else node.Expand(); }
            base.OnDoubleClick(e);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            Graphics g = e.Graphics;
            g.Clear(BackColor);
            int width = ClientSize.Width - (VScroll.Visible ? VScroll.Width : 0);
            for (int i = FirstRow, y = HeaderHeight; i < _rows.Count && y < ClientSize.Height; i++, y += RowHeight)
            {
                var node = _rows[i];
                var row = new Rectangle(0, y, width, RowHeight);
                if (node.Selected) g.FillRectangle(SystemBrushes.Highlight, row);
                Color fore = node.Selected ? SystemColors.HighlightText : ForeColor;
                int x = node.Level * Indent + 2;
                if (node.Nodes.Count > 0)
                {
                    var box = new Rectangle(x + 3, y + (RowHeight - 9) / 2, 8, 8);
                    g.DrawRectangle(SystemPens.ControlDark, box);
                    g.DrawLine(SystemPens.ControlText, box.X + 2, box.Y + 4, box.X + 6, box.Y + 4);
                    if (!node.IsExpanded) g.DrawLine(SystemPens.ControlText, box.X + 4, box.Y + 2, box.X + 4, box.Y + 6);
                }
                x += Indent;
                if (CheckBoxes)
                {
                    ControlPaint.DrawCheckBox(g, x + 1, y + (RowHeight - 13) / 2, 13, 13, node.Checked ? ButtonState.Checked | ButtonState.Flat : ButtonState.Flat);
                    x += Indent;
                }
                int img = node.ImageIndex >= 0 ? node.ImageIndex : (node.Selected && DefaultSelectedImageIndex >= 0 ? DefaultSelectedImageIndex : DefaultImageIndex);
                if (ImageList != null && img >= 0 && img < ImageList.Images.Count)
                {
                    var im = ImageList.Images[img];
                    g.DrawImage(im, x, y + (RowHeight - im.Height) / 2, im.Width, im.Height);
                    x += im.Width + 2;
                }
                int colX = 0;
                for (int c = 0; c < Math.Max(1, Columns.Count); c++)
                {
                    int cw = Columns.Count > 0 ? Columns[c].Width : width;
                    string text = c == 0 ? node.Text : (c - 1 < node.SubItems.Count ? node.SubItems[c - 1] : string.Empty);
                    int left = c == 0 ? x : colX + 3;
                    var tr = new Rectangle(left, y, Math.Max(0, colX + cw - left - 2), RowHeight);
                    TextRenderer.DrawText(g, text, Font, tr, fore, TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis | TextFormatFlags.SingleLine);
                    colX += cw;
                    if (GridLines == GridLineSelections.Vertical || GridLines == GridLineSelections.Both)
                        g.DrawLine(SystemPens.ControlLight, colX - 1, y, colX - 1, y + RowHeight);
                }
                if (GridLines == GridLineSelections.Horizontal || GridLines == GridLineSelections.Both)
                    g.DrawLine(SystemPens.ControlLight, 0, y + RowHeight - 1, width, y + RowHeight - 1);
            }
            PaintHeaderAndBorder(g);
            base.OnPaint(e);
        }
    }
}
