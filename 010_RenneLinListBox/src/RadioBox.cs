using System;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace RenneLin.RadioBox
{
    using System.Windows.Forms;

    /// <summary>A flat round radio button: a ring in ForeColor with a dot while checked.</summary>
    public class RoundFlatRadiobox : RadioButton
    {
        public RoundFlatRadiobox()
        {
            SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor, true);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            var g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            const int box = 14;
            var r = new Rectangle(1, (Height - box) / 2, box, box);
            var color = Enabled ? ForeColor : SystemColors.GrayText;
            using (var p = new Pen(color, 1.5f))
                g.DrawEllipse(p, r);
            if (Checked)
                using (var b = new SolidBrush(color))
                    g.FillEllipse(b, Rectangle.Inflate(r, -4, -4));
            var textBox = new Rectangle(r.Right + 4, 0, Math.Max(0, Width - r.Right - 4), Height);
            TextRenderer.DrawText(g, Text, Font, textBox, color, TextFormatFlags.Left | TextFormatFlags.VerticalCenter | TextFormatFlags.EndEllipsis);
        }
    }
}
