using System;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace RenneLin.Toggle
{
    using System.Windows.Forms;

    /// <summary>The switch drawing shared by the toggles: a rounded track with a knob that sits right while checked.</summary>
    internal static class SwitchPainter
    {
        internal static void Paint(System.Windows.Forms.CheckBox box, Graphics g, bool round)
        {
            g.SmoothingMode = SmoothingMode.AntiAlias;
            var track = new Rectangle(1, 1, Math.Max(2, box.Width - 3), Math.Max(2, box.Height - 3));
            var on = box.Checked;
            var trackColor = !box.Enabled ? SystemColors.ControlLight : (on ? Color.FromArgb(0, 97, 213) : Color.FromArgb(208, 213, 219));
            int radius = round ? track.Height / 2 : 3;
            using (var path = RenneLinDrawing.RoundRect(track, radius))
            using (var b = new SolidBrush(trackColor))
                g.FillPath(b, path);
            int knob = track.Height - 4;
            var knobRect = new Rectangle(on ? track.Right - knob - 2 : track.X + 2, track.Y + 2, knob, knob);
            using (var b = new SolidBrush(Color.White))
            {
                if (round)
                    g.FillEllipse(b, knobRect);
                else
                    using (var path = RenneLinDrawing.RoundRect(knobRect, 2))
                        g.FillPath(b, path);
            }
        }
    }

    /// <summary>A flat on/off switch with square ends; a click turns it over (Checked).</summary>
    public class FlatToggle : System.Windows.Forms.CheckBox
    {
        public FlatToggle()
        {
            SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor, true);
            Size = new Size(44, 20);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            SwitchPainter.Paint(this, e.Graphics, false);
        }
    }

    /// <summary>A round on/off switch; a click turns it over (Checked).</summary>
    public class ToggleSwitch : System.Windows.Forms.CheckBox
    {
        public ToggleSwitch()
        {
            SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor, true);
            Size = new Size(44, 20);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            SwitchPainter.Paint(this, e.Graphics, true);
        }
    }
}
