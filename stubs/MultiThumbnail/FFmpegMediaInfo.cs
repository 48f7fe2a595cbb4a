// Stand-in for the MultiThumbnail media library, which no package registry serves.
// FFmpegMediaInfo reads a video's length and picture size with ffprobe and grabs its frames with
// ffmpeg (both from Debian's ffmpeg package, found on the PATH); GetFrames hands back the frames
// at the asked positions, GetThumbnailSheet draws them as a sheet the way the options say.
// Only the members the programs use (ThumbSheet Creator and Video2Frames).
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Text;

namespace MultiThumbnail
{
    /// <summary>Called before each frame with its index and the frame count; returns true to stop.</summary>
    public delegate bool ProgressCallback(int index, int count);

    /// <summary>A frame taken from the video.</summary>
    public class VideoFrameEntry
    {
        public Bitmap Picture { get; set; }
    }

    /// <summary>The sheet settings GetThumbnailSheet draws with; the program's options class gives them.</summary>
    public interface IThumbnailSheetOptions
    {
        bool ForceExactTimePosition { get; }
        int ThumbColumns { get; }
        int ThumbRows { get; }
        int ThumbWidth { get; }
        int Margin { get; }
        int Padding { get; }
        Color BackgroundColor { get; }
        Font HeaderFont { get; }
        Color HeaderColor { get; }
        Font IndexFont { get; }
        Color IndexColor { get; }
        Color IndexShadowColor { get; }
        bool DrawThumbnailBorder { get; }
        Color ThumbBorderColor { get; }
    }

    public class FFmpegMediaInfo : IDisposable
    {
        readonly string _filename;
        readonly Dictionary<string, string> _info = new Dictionary<string, string>();

        /// <summary>Reads the file's information with ffprobe; throws when the file is missing or holds no video.</summary>
        public FFmpegMediaInfo(string filename)
        {
            if (filename == null)
                throw new ArgumentNullException("filename");
            if (!File.Exists(filename))
                throw new FileNotFoundException("Video file not found: " + filename, filename);
            _filename = Path.GetFullPath(filename);

            string output = Run("ffprobe", "-v error -select_streams v:0 -show_entries " +
                "format=duration,size:stream=codec_name,width,height,r_frame_rate -of default=noprint_wrappers=1 " +
                Quote(_filename), null);
            foreach (string line in output.Split('\n'))
            {
                int eq = line.IndexOf('=');
                if (eq > 0 && !_info.ContainsKey(line.Substring(0, eq)))
                    _info[line.Substring(0, eq)] = line.Substring(eq + 1).Trim();
            }
            if (Width <= 0 || Height <= 0)
                throw new InvalidDataException("No video stream in " + filename);
        }

        string Info(string key)
        {
            string v;
            return _info.TryGetValue(key, out v) ? v : "";
        }
        double InfoNumber(string key)
        {
            double d;
            return double.TryParse(Info(key), NumberStyles.Float, CultureInfo.InvariantCulture, out d) ? d : 0;
        }
        int Width { get { return (int)InfoNumber("width"); } }
        int Height { get { return (int)InfoNumber("height"); } }
        TimeSpan Duration { get { return TimeSpan.FromSeconds(InfoNumber("duration")); } }

        /// <summary>
        /// The frames at the given positions, in their order. streamIndex -1 takes the first video
        /// stream. Without forceExactTimePosition each frame is the key frame before its position.
        /// A position outside the video throws ArgumentOutOfRangeException; a stop asked by the
        /// callback throws OperationCanceledException.
        /// </summary>
        public List<VideoFrameEntry> GetFrames(int streamIndex, IList<TimeSpan> positions, bool forceExactTimePosition, ProgressCallback progress)
        {
            foreach (TimeSpan pos in positions)
                if (pos < TimeSpan.Zero || pos > Duration)
                    throw new ArgumentOutOfRangeException("positions", pos,
                        string.Format("Position {0} is outside the video ({1}).", pos, Duration));

            List<VideoFrameEntry> result = new List<VideoFrameEntry>();
            for (int i = 0; i < positions.Count; i++)
            {
                if (progress != null && progress(i, positions.Count))
                    throw new OperationCanceledException();
                result.Add(new VideoFrameEntry { Picture = GrabFrame(streamIndex, positions[i], forceExactTimePosition) });
            }
            return result;
        }

        /// <summary>
        /// A sheet of ThumbColumns x ThumbRows frames at even steps through the video, each
        /// ThumbWidth wide, under a header that names the file, its size, length and picture.
        /// Each thumbnail shows its time position.
        /// </summary>
        public Bitmap GetThumbnailSheet(int streamIndex, IThumbnailSheetOptions options, ProgressCallback progress)
        {
            int cols = Math.Max(1, options.ThumbColumns), rows = Math.Max(1, options.ThumbRows);
            int count = cols * rows;
            int thumbW = options.ThumbWidth > 0 ? options.ThumbWidth : Width;
            int thumbH = Math.Max(1, (int)Math.Round((double)thumbW * Height / Width));

            List<TimeSpan> positions = new List<TimeSpan>();
            for (int i = 0; i < count; i++)
                positions.Add(TimeSpan.FromTicks(Duration.Ticks * (i + 1) / (count + 1)));

            string header = HeaderText();
            Size headerSize;
            using (Bitmap one = new Bitmap(1, 1))
            using (Graphics g = Graphics.FromImage(one))
                headerSize = Size.Ceiling(g.MeasureString(header, options.HeaderFont));

            int gridW = cols * thumbW + (cols - 1) * options.Padding;
            int gridH = rows * thumbH + (rows - 1) * options.Padding;
            int top = options.Margin + headerSize.Height + options.Margin;
            Bitmap sheet = new Bitmap(options.Margin * 2 + Math.Max(gridW, headerSize.Width), top + gridH + options.Margin);

            try
            {
                using (Graphics g = Graphics.FromImage(sheet))
                using (Brush headerBrush = new SolidBrush(options.HeaderColor))
                using (Brush indexBrush = new SolidBrush(options.IndexColor))
                using (Brush shadowBrush = new SolidBrush(options.IndexShadowColor))
                using (Pen borderPen = new Pen(options.ThumbBorderColor))
                {
                    g.Clear(options.BackgroundColor);
                    g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic;
                    g.DrawString(header, options.HeaderFont, headerBrush, options.Margin, options.Margin);

                    for (int i = 0; i < count; i++)
                    {
                        if (progress != null && progress(i, count))
                            throw new OperationCanceledException();
                        int x = options.Margin + (i % cols) * (thumbW + options.Padding);
                        int y = top + (i / cols) * (thumbH + options.Padding);
                        using (Bitmap frame = GrabFrame(streamIndex, positions[i], options.ForceExactTimePosition))
                            g.DrawImage(frame, new Rectangle(x, y, thumbW, thumbH));
                        if (options.DrawThumbnailBorder)
                            g.DrawRectangle(borderPen, x, y, thumbW - 1, thumbH - 1);

                        // The time position with a shadow up-left and down-right of it.
                        string index = FormatTime(positions[i]);
                        g.DrawString(index, options.IndexFont, shadowBrush, x + 2, y + 2);
                        g.DrawString(index, options.IndexFont, shadowBrush, x + 4, y + 4);
                        g.DrawString(index, options.IndexFont, indexBrush, x + 3, y + 3);
                    }
                }
            }
            catch
            {
                sheet.Dispose();
                throw;
            }
            return sheet;
        }

        string HeaderText()
        {
            StringBuilder sb = new StringBuilder();
            sb.AppendLine("File: " + Path.GetFileName(_filename));
            sb.AppendLine(string.Format(CultureInfo.InvariantCulture, "Size: {0:0.00} MB", InfoNumber("size") / 1048576.0));
            sb.AppendLine("Duration: " + FormatTime(Duration));
            sb.Append(string.Format(CultureInfo.InvariantCulture, "Video: {0}, {1}x{2}, {3:0.##} fps",
                Info("codec_name"), Width, Height, FrameRate()));
            return sb.ToString();
        }

        double FrameRate()
        {
            string[] parts = Info("r_frame_rate").Split('/');
            double n, d;
            if (parts.Length == 2 && double.TryParse(parts[0], NumberStyles.Float, CultureInfo.InvariantCulture, out n)
                && double.TryParse(parts[1], NumberStyles.Float, CultureInfo.InvariantCulture, out d) && d != 0)
                return n / d;
            return 0;
        }

        static string FormatTime(TimeSpan t)
        {
            return string.Format("{0:00}:{1:00}:{2:00}", (int)t.TotalHours, t.Minutes, t.Seconds);
        }

        /// <summary>One frame as a PNG from ffmpeg, seeking exactly or to the key frame before.</summary>
        Bitmap GrabFrame(int streamIndex, TimeSpan position, bool exact)
        {
            string args = "-v error -nostdin " + (exact ? "" : "-noaccurate_seek ") +
                "-ss " + position.TotalSeconds.ToString("0.###", CultureInfo.InvariantCulture) +
                " -i " + Quote(_filename) +
                (streamIndex < 0 ? " -map 0:v:0" : " -map 0:" + streamIndex) +
                " -frames:v 1 -f image2pipe -vcodec png -";
            MemoryStream png = new MemoryStream();
            Run("ffmpeg", args, png);
            if (png.Length == 0)
                throw new InvalidOperationException(string.Format("No frame at {0} in {1}", position, _filename));
            png.Position = 0;
            using (Image img = Image.FromStream(png))
                return new Bitmap(img);
        }

        static string Quote(string s)
        {
            return "\"" + s.Replace("\"", "\\\"") + "\"";
        }

        /// <summary>Runs a tool; its output goes to binaryOutput when given, else it is returned as text.</summary>
        static string Run(string tool, string arguments, Stream binaryOutput)
        {
            ProcessStartInfo psi = new ProcessStartInfo(tool, arguments);
            psi.UseShellExecute = false;
            psi.CreateNoWindow = true;
            psi.RedirectStandardOutput = true;
            psi.RedirectStandardError = true;
            using (Process p = Process.Start(psi))
            {
                var error = p.StandardError.ReadToEndAsync();
                string text = null;
                if (binaryOutput != null)
                    p.StandardOutput.BaseStream.CopyTo(binaryOutput);
                else
                    text = p.StandardOutput.ReadToEnd();
                p.WaitForExit();
                if (p.ExitCode != 0)
                    throw new InvalidOperationException(tool + " failed: " + error.Result.Trim());
                return text;
            }
        }

        public void Dispose()
        {
        }
    }
}
