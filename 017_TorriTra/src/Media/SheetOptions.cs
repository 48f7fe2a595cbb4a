using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Imaging;
using System.Globalization;
using System.IO;
using System.Text;

namespace TorriTra.Media
{
    /// <summary>
    /// The ThumbSheet Creator's settings: what the sheet looks like, how the output is named and
    /// saved, and the files of one run. The option file holds one "Name=Value" line per setting
    /// (as ToOptionString writes it); lines it does not know are skipped.
    /// </summary>
    public class SheetOptions : MultiThumbnail.IThumbnailSheetOptions
    {
        static readonly ImageFormat[] Formats = { ImageFormat.Bmp, ImageFormat.Gif, ImageFormat.Jpeg, ImageFormat.Png, ImageFormat.Tiff };
        static readonly string[] FormatNames = { "Bitmap", "GIF", "JPEG", "PNG", "TIFF" };
        static readonly string[] FormatExtensions = { ".bmp", ".gif", ".jpg", ".png", ".tif" };

        public SheetOptions()
        {
            ShowHelp = false;
            InputFiles = new List<string>();
            OutputFiles = new List<string>();
            AutoOutputFilename = false;
            AutoClose = false;
            ForceExactTimePosition = false;
            ThumbColumns = 6;
            ThumbRows = 6;
            ThumbWidth = 160;
            Margin = 6;
            Padding = 6;
            OutputFormat = ImageFormat.Jpeg;
            JpegQuality = 90;
            BackgroundColor = Color.White;
            HeaderFont = new Font(FontFamily.GenericSansSerif, 10f, FontStyle.Bold);
            HeaderColor = Color.Black;
            IndexFont = new Font(FontFamily.GenericSansSerif, 8f, FontStyle.Bold);
            IndexColor = Color.White;
            IndexShadowColor = Color.Black;
            DrawThumbnailBorder = true;
            ThumbBorderColor = Color.Black;
        }

        /// <summary>The defaults, overridden by the option file when it exists.</summary>
        public SheetOptions(string iniPath) : this()
        {
            if (File.Exists(iniPath))
                LoadOptionFile(iniPath);
        }

        public bool ShowHelp { get; set; }
        public List<string> InputFiles { get; set; }
        public List<string> OutputFiles { get; set; }
        public bool AutoOutputFilename { get; set; }
        public bool AutoClose { get; set; }
        public bool ForceExactTimePosition { get; set; }
        public int ThumbColumns { get; set; }
        public int ThumbRows { get; set; }
        public int ThumbWidth { get; set; }
        public int Margin { get; set; }
        public int Padding { get; set; }
        public ImageFormat OutputFormat { get; set; }
        public byte JpegQuality { get; set; }
        public Color BackgroundColor { get; set; }
        public Font HeaderFont { get; set; }
        public Color HeaderColor { get; set; }
        public Font IndexFont { get; set; }
        public Color IndexColor { get; set; }
        public Color IndexShadowColor { get; set; }
        public bool DrawThumbnailBorder { get; set; }
        public Color ThumbBorderColor { get; set; }

        int FormatIndex
        {
            get
            {
                int i = Array.IndexOf(Formats, OutputFormat);
                return i < 0 ? 2 : i;
            }
        }

        /// <summary>Sets the output format by its number: 0=BMP, 1=GIF, 2=JPG, 3=PNG, 4=TIF; anything else is ignored.</summary>
        public void SetImageFortmat(string value)
        {
            int i;
            if (int.TryParse(value, out i) && i >= 0 && i < Formats.Length)
                OutputFormat = Formats[i];
        }

        /// <summary>The input file's path with the output format's extension.</summary>
        public string GetAutoOutputFilename(string inputFile)
        {
            return Path.ChangeExtension(inputFile, FormatExtensions[FormatIndex]);
        }

        public string GetImageFormatFilter()
        {
            return string.Format("{0} image (*{1})|*{1}|All files (*.*)|*.*", FormatNames[FormatIndex], FormatExtensions[FormatIndex]);
        }

        public string GetImageFormatName()
        {
            return FormatNames[FormatIndex];
        }

        /// <summary>Reads the settings an option file holds; a missing file throws.</summary>
        public void LoadOptionFile(string path)
        {
            foreach (string line in File.ReadAllLines(path))
            {
                int eq = line.IndexOf('=');
                if (eq <= 0)
                    continue;
                string value = line.Substring(eq + 1).Trim();
                try
                {
                    switch (line.Substring(0, eq).Trim())
                    {
                        case "AutoOutputFilename": AutoOutputFilename = bool.Parse(value); break;
                        case "AutoClose": AutoClose = bool.Parse(value); break;
                        case "ForceExactTimePosition": ForceExactTimePosition = bool.Parse(value); break;
                        case "ThumbColumns": ThumbColumns = int.Parse(value, CultureInfo.InvariantCulture); break;
                        case "ThumbRows": ThumbRows = int.Parse(value, CultureInfo.InvariantCulture); break;
                        case "ThumbWidth": ThumbWidth = int.Parse(value, CultureInfo.InvariantCulture); break;
                        case "Margin": Margin = int.Parse(value, CultureInfo.InvariantCulture); break;
                        case "Padding": Padding = int.Parse(value, CultureInfo.InvariantCulture); break;
                        case "OutputFormat": SetImageFortmat(value); break;
                        case "JpegQuality": JpegQuality = byte.Parse(value, CultureInfo.InvariantCulture); break;
                        case "BackgroundColor": BackgroundColor = ColorTranslator.FromHtml(value); break;
                        case "HeaderFont": HeaderFont = (Font)FontConverter.ConvertFromInvariantString(value); break;
                        case "HeaderColor": HeaderColor = ColorTranslator.FromHtml(value); break;
                        case "IndexFont": IndexFont = (Font)FontConverter.ConvertFromInvariantString(value); break;
                        case "IndexColor": IndexColor = ColorTranslator.FromHtml(value); break;
                        case "IndexShadowColor": IndexShadowColor = ColorTranslator.FromHtml(value); break;
                        case "DrawThumbnailBorder": DrawThumbnailBorder = bool.Parse(value); break;
                        case "ThumbBorderColor": ThumbBorderColor = ColorTranslator.FromHtml(value); break;
                    }
                }
                catch (FormatException) { }
                catch (OverflowException) { }
                catch (ArgumentException) { }
            }
        }

        /// <summary>The settings as the option file holds them (the files of a run are not kept).</summary>
        public string ToOptionString()
        {
            StringBuilder sb = new StringBuilder();
            sb.AppendLine("AutoOutputFilename=" + AutoOutputFilename);
            sb.AppendLine("AutoClose=" + AutoClose);
            sb.AppendLine("ForceExactTimePosition=" + ForceExactTimePosition);
            sb.AppendLine("ThumbColumns=" + ThumbColumns.ToString(CultureInfo.InvariantCulture));
            sb.AppendLine("ThumbRows=" + ThumbRows.ToString(CultureInfo.InvariantCulture));
            sb.AppendLine("ThumbWidth=" + ThumbWidth.ToString(CultureInfo.InvariantCulture));
            sb.AppendLine("Margin=" + Margin.ToString(CultureInfo.InvariantCulture));
            sb.AppendLine("Padding=" + Padding.ToString(CultureInfo.InvariantCulture));
            sb.AppendLine("OutputFormat=" + FormatIndex.ToString(CultureInfo.InvariantCulture));
            sb.AppendLine("JpegQuality=" + JpegQuality.ToString(CultureInfo.InvariantCulture));
            sb.AppendLine("BackgroundColor=" + ColorTranslator.ToHtml(BackgroundColor));
            sb.AppendLine("HeaderFont=" + FontConverter.ConvertToInvariantString(HeaderFont));
            sb.AppendLine("HeaderColor=" + ColorTranslator.ToHtml(HeaderColor));
            sb.AppendLine("IndexFont=" + FontConverter.ConvertToInvariantString(IndexFont));
            sb.AppendLine("IndexColor=" + ColorTranslator.ToHtml(IndexColor));
            sb.AppendLine("IndexShadowColor=" + ColorTranslator.ToHtml(IndexShadowColor));
            sb.AppendLine("DrawThumbnailBorder=" + DrawThumbnailBorder);
            sb.AppendLine("ThumbBorderColor=" + ColorTranslator.ToHtml(ThumbBorderColor));
            return sb.ToString();
        }

        static TypeConverter FontConverter
        {
            get { return TypeDescriptor.GetConverter(typeof(Font)); }
        }
    }
}
