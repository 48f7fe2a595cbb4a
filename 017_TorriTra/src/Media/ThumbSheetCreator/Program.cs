/*
 * Entry point of a tool that builds thumbnail sheets from video files. Main parses the command
 * line into SheetOptions, then either shows a help dialog through MessageBox2 or runs MainForm
 * with those options. LoadOptions starts from options created with the path of an .ini file beside
 * the executable and applies the arguments in order. A later argument therefore overrides an
 * earlier one, and a /V option file is loaded at the point where it appears. Any argument that is
 * not a "/name=value" option is taken as an input file.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Reflection;
using TorriTra.Forms;
using System.IO;

namespace TorriTra.Media.ThumbSheetCreator {
    static class Program {
        /// <summary>
        /// Windows Forms needs a single-threaded COM apartment on the UI thread for dialogs and
        /// similar features.
        /// </summary>
        [STAThread]
        static void Main(string[] args) {
            SheetOptions options = LoadOptions(args);
            if (options.ShowHelp)
                ShowHelp();
            else {
                // These settings must be made before the first window is created; Application.Run
                // then blocks until MainForm closes.
                Application.EnableVisualStyles();
                Application.SetCompatibleTextRenderingDefault(false);
                Application.Run(new MainForm(options));
            }
        }

        #region Load options and settings

        public static string CommonOptionsFilename {
            get {
                // CodeBase is a URI; its local path is the executable's full path on every system.
                string result = new Uri(System.Reflection.Assembly.GetExecutingAssembly().GetName().CodeBase).LocalPath;
                // The options file shares the executable's folder and base name, with the
                // extension changed to .ini.
                result = Path.Combine(Path.GetDirectoryName(result), Path.GetFileNameWithoutExtension(result) + ".ini");
                return result;
            }
        }
        private static SheetOptions LoadOptions(string[] args) {
            // Command-line arguments below overwrite values on this object one at a time.
            SheetOptions result = new SheetOptions(CommonOptionsFilename);
            StringComparison sc = StringComparison.OrdinalIgnoreCase;
            result.InputFiles = new List<string>();
            result.OutputFiles = new List<string>();
            
            string[] param;
            foreach (string arg in args) {
                // Exact, case-sensitive match; parsing goes on, so the other arguments are still
                // read.
                if (arg.Equals("/?"))
                    result.ShowHelp = true;
                else if (arg.StartsWith("/") && arg.IndexOf('=') != -1) {
                    // The limit of 2 keeps any later "=" in the value, so "/o=a=b.jpg" yields the
                    // value "a=b.jpg".
                    param = arg.Split(new char[] { '=' }, 2);
                    if (param.Length != 2)
                        continue;
                    // A bare "/=5" leaves a name of length 1 and is skipped.
                    if (param[0].Length < 2)
                        continue;
                    // Only the first two characters count, in any case, so "/Columns=4" and "/c=4"
                    // both set the column count.
                    switch (param[0].Substring(0, 2).ToLower()) {
                        case "/a":
                            // Only "1" or "true" in any case enables the flag; any other value,
                            // such as "yes", disables it.
                            result.AutoOutputFilename = param[1].Equals("1") || param[1].Equals("true", sc);
                            break;
                        case "/f":
                            result.ForceExactTimePosition = param[1].Equals("1") || param[1].Equals("true", sc);
                            break;
                        case "/c":
                            // A value that fails to parse is ignored and the earlier value stays,
                            // so "/c=abc" leaves the column count unchanged.
                            try { result.ThumbColumns = int.Parse(param[1]); } catch { }
                            break;
                        case "/r":
                            try { result.ThumbRows = int.Parse(param[1]); } catch { }
                            break;
                        case "/w":
                            try { result.ThumbWidth = int.Parse(param[1]); } catch { }
                            break;
                        case "/o":
                            // Each /O adds one output name; per the help text, they pair with
                            // input files in order.
                            result.OutputFiles.Add(param[1]);
                            break;
                        case "/x":
                            result.AutoClose = param[1].Equals("1") || param[1].Equals("true", sc);
                            break;
                        case "/i":
                            result.SetImageFortmat(param[1]);
                            break;
                        case "/m":
                            try { result.Margin = int.Parse(param[1]); } catch { }
                            break;
                        case "/p":
                            try { result.Padding = int.Parse(param[1]); } catch { }
                            break;
                        case "/v":
                            // Any exception from loading the named file is swallowed, and parsing
                            // continues with the options as they stand.
                            try { result.LoadOptionFile(param[1]); } catch { }
                            break;
                        // An unknown option letter requests help but does not stop the loop.
                        default:
                            result.ShowHelp = true;
                            break;
                    }
                }
                else
                    result.InputFiles.Add(arg);
            }
                        
            return result;
        }
        
        #endregion
        #region Print help

        /// <summary>
        /// Builds the usage text line by line and shows it as a topmost dialog that stays out of
        /// the taskbar.
        /// </summary>
        private static void ShowHelp() {
            System.Text.StringBuilder sb = new System.Text.StringBuilder();
            sb.AppendLine("This tool can be used to create thumbnail sheets from a video files. ");
            sb.AppendLine();
            sb.AppendLine("Usage: ThumbnailSheetCreator.exe [options] [filename1] [filename2]... ");
            sb.AppendLine();
            sb.AppendLine("Options:");
            sb.AppendLine("   /A=1|0  Enables(1) or disables(0) automatic output filename ");
            sb.AppendLine("   /F=1|0  Enables(1) or disables(0) using exact time positions ");
            sb.AppendLine("           (slower but more accurate) ");
            sb.AppendLine("   /C=N    Sets the number of thumbnail columns to N ");
            sb.AppendLine("   /R=N    Sets the number of thumbnail rows to N ");
            sb.AppendLine("   /W=N    Sets the thumbnail width to N pixel ");
            sb.AppendLine("   /M=N    Sets the margin to N pixel ");
            sb.AppendLine("   /P=N    Sets the thumbnail padding to N pixel ");
            sb.AppendLine("   /X=1|0  Enables(1) or disables(0) automatic exit after job is done ");
            sb.AppendLine("   /I=N    Set output format N: 0=BMP, 1=GIF, 2=JPG, 3=PNG, 4=TIF ");
            sb.AppendLine("   /O=FILE Defines manual output files - same order as input files, ");
            sb.AppendLine("           if there are more input than output files a SaveAs dialog ");
            sb.AppendLine("           or automatic filename is used for each incomplete pair ");
            sb.AppendLine("   /V=FILE Override standard options from this file ");
            // A monospace font keeps the option columns aligned, drawn light green on black, with
            // OK as the only button.
            MessageBox2Button b=MessageBox2.Show(sb.ToString(), "ThumbSheet Creator", 
                new System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, 10.0f),
                System.Drawing.Color.LightGreen, System.Drawing.Color.Black, true, false, 
                MessageBox2Button.OK);
        }

        #endregion
     }
}
