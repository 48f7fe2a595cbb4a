using System;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace RenneLin
{
    /// <summary>
    /// Shapes shared by the painted controls of this library.
    /// </summary>
    internal static class RenneLinDrawing
    {
        /// <summary>
        /// A closed outline of r whose chosen corners are rounded with the given radius; the other
        /// corners stay square. An empty rectangle gives an empty path.
        /// </summary>
        internal static GraphicsPath RoundRect(Rectangle r, int radius, bool topLeft, bool topRight, bool bottomRight, bool bottomLeft)
        {
            var path = new GraphicsPath();
            if (r.Width <= 0 || r.Height <= 0)
                return path;
            int d = Math.Max(0, Math.Min(radius * 2, Math.Min(r.Width, r.Height)));
            if (d == 0)
            {
                path.AddRectangle(r);
                return path;
            }
            if (topLeft) path.AddArc(r.X, r.Y, d, d, 180, 90); else path.AddLine(r.X, r.Y, r.X, r.Y);
            if (topRight) path.AddArc(r.Right - d, r.Y, d, d, 270, 90); else path.AddLine(r.Right, r.Y, r.Right, r.Y);
            if (bottomRight) path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90); else path.AddLine(r.Right, r.Bottom, r.Right, r.Bottom);
            if (bottomLeft) path.AddArc(r.X, r.Bottom - d, d, d, 90, 90); else path.AddLine(r.X, r.Bottom, r.X, r.Bottom);
            path.CloseFigure();
            return path;
        }

        internal static GraphicsPath RoundRect(Rectangle r, int radius)
        {
            return RoundRect(r, radius, true, true, true, true);
        }

        /// <summary>A small filled triangle pointing down (or up), centred in r.</summary>
        internal static void DrawArrow(Graphics g, Rectangle r, Color color, bool up)
        {
            int cx = r.X + r.Width / 2, cy = r.Y + r.Height / 2;
            Point[] pts = up
                ? new[] { new Point(cx - 4, cy + 2), new Point(cx + 4, cy + 2), new Point(cx, cy - 2) }
                : new[] { new Point(cx - 4, cy - 2), new Point(cx + 4, cy - 2), new Point(cx, cy + 2) };
            using (var b = new SolidBrush(color))
                g.FillPolygon(b, pts);
        }

        /// <summary>An image kept as base64 text (as a designer stores it in a string property), or null.</summary>
        internal static Image ImageFromBase64(string text)
        {
            if (string.IsNullOrEmpty(text))
                return null;
            try
            {
                var bytes = Convert.FromBase64String(text);
                using (var ms = new System.IO.MemoryStream(bytes))
                using (var image = Image.FromStream(ms))
                    return new Bitmap(image);
            }
            catch (FormatException)
            {
                return null;
            }
            catch (ArgumentException)
            {
                return null;
            }
        }
    }
}
