using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace RenneLin.ContextMenuStrip
{
    using System.Windows.Forms;

    /// <summary>
    /// A context menu whose item under the mouse is filled with TrackingColor and whose thin lines
    /// (frame and separators) take ThinklessColor; with EdgeRound the frame has rounded corners.
    /// An empty colour keeps the usual look for that part.
    /// </summary>
    public class ColoredContextMenuStrip : System.Windows.Forms.ContextMenuStrip
    {
        private Color _trackingColor = Color.Empty;
        private Color _thinklessColor = Color.Empty;
        private bool _edgeRound;

        public ColoredContextMenuStrip()
        {
            Renderer = new ColoredRenderer(this);
        }

        /// <summary>The fill of the item under the mouse.</summary>
        public Color TrackingColor { get { return _trackingColor; } set { _trackingColor = value; Invalidate(); } }

        /// <summary>The colour of the frame and the separators.</summary>
        public Color ThinklessColor { get { return _thinklessColor; } set { _thinklessColor = value; Invalidate(); } }

        /// <summary>Whether the frame has rounded corners.</summary>
        [DefaultValue(false)]
        public bool EdgeRound { get { return _edgeRound; } set { _edgeRound = value; Invalidate(); } }

        private sealed class ColoredRenderer : ToolStripProfessionalRenderer
        {
            private readonly ColoredContextMenuStrip _owner;

            internal ColoredRenderer(ColoredContextMenuStrip owner)
            {
                _owner = owner;
                RoundedEdges = false;
            }

            protected override void OnRenderMenuItemBackground(ToolStripItemRenderEventArgs e)
            {
                if (e.Item.Selected && e.Item.Enabled && !_owner.TrackingColor.IsEmpty)
                {
                    using (var b = new SolidBrush(_owner.TrackingColor))
                        e.Graphics.FillRectangle(b, new Rectangle(2, 0, e.Item.Width - 4, e.Item.Height));
                    return;
                }
                base.OnRenderMenuItemBackground(e);
            }

            protected override void OnRenderSeparator(ToolStripSeparatorRenderEventArgs e)
            {
                if (_owner.ThinklessColor.IsEmpty)
                {
                    base.OnRenderSeparator(e);
                    return;
                }
                int y = e.Item.Height / 2;
                using (var p = new Pen(_owner.ThinklessColor))
                    e.Graphics.DrawLine(p, 4, y, e.Item.Width - 4, y);
            }

            protected override void OnRenderToolStripBorder(ToolStripRenderEventArgs e)
            {
                if (_owner.ThinklessColor.IsEmpty && !_owner.EdgeRound)
                {
                    base.OnRenderToolStripBorder(e);
                    return;
                }
                var color = _owner.ThinklessColor.IsEmpty ? SystemColors.ControlDark : _owner.ThinklessColor;
                var r = new Rectangle(0, 0, e.ToolStrip.Width - 1, e.ToolStrip.Height - 1);
                e.Graphics.SmoothingMode = SmoothingMode.AntiAlias;
                using (var path = RenneLinDrawing.RoundRect(r, _owner.EdgeRound ? 4 : 0))
                using (var p = new Pen(color))
                    e.Graphics.DrawPath(p, path);
            }
        }
    }
}
