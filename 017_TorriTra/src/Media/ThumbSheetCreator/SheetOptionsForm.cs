/*
 * Lets the user edit a SheetOptions in a dialog. The constructor wires each colour swatch and font
 * button to a picker, then loads the given options into the controls. The SheetOptions property
 * reads the controls back by building a new object from their current values. Fonts are held in
 * the buttons' Tag and colours in the swatch panels' BackColor, so the controls themselves are the
 * only state. Any header or index change redraws a preview bitmap into the matching picture box.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.Windows.Forms;
using TorriTra;
using TorriTra.Media;

namespace TorriTra.Media.ThumbSheetCreator
{
    public partial class SheetOptionsForm : Form
    {
        public SheetOptionsForm(SheetOptions opt)
        {
            InitializeComponent();

            // The header preview is painted over the background colour, so changing the background
            // also redraws the header. The border swatch has no preview and passes null.
            colBackground.Click += (sender, e) => ChooseColor(colBackground, UpdateHeaderInfo);
            colHeader.Click += (sender, e) => ChooseColor(colHeader, UpdateHeaderInfo);
            colIndex.Click += (sender, e) => ChooseColor(colIndex, UpdateIndexInfo);
            colIndexBG.Click += (sender, e) => ChooseColor(colIndexBG, UpdateIndexInfo);
            colThumbBorder.Click += (sender, e) => ChooseColor(colThumbBorder, null);

            btnHeaderFont.Click += (sender, e) => ChooseFont(btnHeaderFont, UpdateHeaderInfo);
            btnIndexFont.Click += (sender, e) => ChooseFont(btnIndexFont, UpdateIndexInfo);

            // Runs after InitializeComponent because it writes into the controls and renders
            // previews at the picture boxes' current sizes.
            SetSheetOptions(opt);
        }
        #region HELPER FUNCTIONS
        /// <summary>
        /// Copies every option into its control, re-invoking itself on the UI thread when called
        /// from another thread. A null argument is replaced by a new SheetOptions, which supplies
        /// its own defaults.
        /// </summary>
        private void SetSheetOptions(SheetOptions opt)
        {
            if (InvokeRequired)
                Invoke(new Action<SheetOptions>(SetSheetOptions), opt);
            else
            {
                if (opt == null)
                    opt = new SheetOptions();

                this.optAutoClose.Checked = opt.AutoClose;
                this.optAutoOutputFilename.Checked = opt.AutoOutputFilename;

                // Formats other than the five in the combo box map to index 2, so JPEG is shown.
                this.optOutputFormat.SelectedIndex = GetImageFormatIndex(opt.OutputFormat);
                // Setting Value outside a control's Minimum..Maximum throws. Quality must be
                // 0..100, columns and rows at least 1, and width, margin and padding at most 640.
                this.optJpegQuality.Value = Convert.ToDecimal(opt.JpegQuality);

                this.optCols.Value = Convert.ToDecimal(opt.ThumbColumns);
                this.optRows.Value = Convert.ToDecimal(opt.ThumbRows);
                this.optWidth.Value = Convert.ToDecimal(opt.ThumbWidth);
                this.optMargin.Value = Convert.ToDecimal(opt.Margin);
                this.optPadding.Value = Convert.ToDecimal(opt.Padding);

                this.colBackground.BackColor = opt.BackgroundColor;

                // UpdateHeaderInfo casts this Tag to Font, so the font must be stored before that
                // call.
                this.btnHeaderFont.Tag = opt.HeaderFont;
                this.colHeader.BackColor = opt.HeaderColor;
                this.UpdateHeaderInfo();

                this.btnIndexFont.Tag = opt.IndexFont;
                this.colIndex.BackColor = opt.IndexColor;
                this.colIndexBG.BackColor = opt.IndexShadowColor;
                this.UpdateIndexInfo();

                this.optThumbBorder.Checked = opt.DrawThumbnailBorder;
                this.colThumbBorder.BackColor = opt.ThumbBorderColor;

                this.optForceExact.Checked = opt.ForceExactTimePosition;
            }
        }
        /// <summary>
        /// Each read builds a fresh object with new empty input and output file lists, so lists
        /// from the loaded options are not carried over. Convert.ToByte rounds the quality decimal.
        /// </summary>
        private SheetOptions GetSheetOptions()
        {
            return new SheetOptions()
            {
                AutoClose = this.optAutoClose.Checked,
                AutoOutputFilename = this.optAutoOutputFilename.Checked,

                OutputFormat = this.GetSelectedImageFormat(),
                JpegQuality = Convert.ToByte(this.optJpegQuality.Value),

                ThumbColumns = Convert.ToInt32(this.optCols.Value),
                ThumbRows = Convert.ToInt32(this.optRows.Value),
                ThumbWidth = Convert.ToInt32(this.optWidth.Value),
                Margin = Convert.ToInt32(this.optMargin.Value),
                Padding = Convert.ToInt32(this.optPadding.Value),

                BackgroundColor = this.colBackground.BackColor,

                HeaderFont = (Font)this.btnHeaderFont.Tag,
                HeaderColor = this.colHeader.BackColor,
                
                IndexFont = (Font)this.btnIndexFont.Tag,
                IndexColor = this.colIndex.BackColor,
                IndexShadowColor = this.colIndexBG.BackColor,

                DrawThumbnailBorder = this.optThumbBorder.Checked,
                ThumbBorderColor = this.colThumbBorder.BackColor,

                ForceExactTimePosition = this.optForceExact.Checked,

                InputFiles = new List<string>(),
                OutputFiles = new List<string>()
            };
        }
        /// <summary>
        /// Follows the combo order Bitmap, GIF, JPEG, PNG, TIFF. Any other format, including null,
        /// yields 2.
        /// </summary>
        private int GetImageFormatIndex(System.Drawing.Imaging.ImageFormat format)
        {
            if (format == System.Drawing.Imaging.ImageFormat.Bmp)
                return 0;
            if (format == System.Drawing.Imaging.ImageFormat.Gif)
                return 1;
            if (format == System.Drawing.Imaging.ImageFormat.Jpeg)
                return 2;
            if (format == System.Drawing.Imaging.ImageFormat.Png)
                return 3;
            if (format == System.Drawing.Imaging.ImageFormat.Tiff)
                return 4;
            return 2;
        }
        /// <summary>
        /// Inverse of GetImageFormatIndex. No selection (index -1) falls to the default and gives
        /// JPEG.
        /// </summary>
        private ImageFormat GetSelectedImageFormat()
        {
            switch (optOutputFormat.SelectedIndex)
            {
                case 0: return ImageFormat.Bmp;
                case 1: return ImageFormat.Gif;
                case 2: return ImageFormat.Jpeg;
                case 3: return ImageFormat.Png;
                case 4: return ImageFormat.Tiff;
                default: return ImageFormat.Jpeg;
            }
        }

        /// <summary>
        /// Writes the font family and font.Size into a new bitmap the size of picHeader, using the
        /// header colour over the background colour. For example, a size of 12 gives "{family},
        /// 12px".
        /// </summary>
        private void UpdateHeaderInfo()
        {
            if (InvokeRequired)
                Invoke(new Action(UpdateHeaderInfo));
            else
            {
                Font font = (Font)btnHeaderFont.Tag;
                string info = String.Format("{0}, {1}px", font.FontFamily.Name, font.Size);

                Bitmap newHeader = new Bitmap(picHeader.Width, picHeader.Height);
                using (Graphics g = Graphics.FromImage(newHeader))
                {
                    using (Brush textColor = new SolidBrush(this.colHeader.BackColor))
                    {
                        g.Clear(this.colBackground.BackColor);
                        g.DrawString(info, font, textColor, new PointF(2f, 2f));
                    }
                }

                // The old image is disposed only after the new bitmap is fully drawn, and the swap
                // happens inside a layout suspension.
                this.SuspendLayout();
                if (picHeader.Image != null)
                    picHeader.Image.Dispose();
                picHeader.Image = newHeader;
                this.ResumeLayout();
            }
        }
        /// <summary>
        /// Like UpdateHeaderInfo, but over a fixed dark-gray backdrop and with a shadow.
        /// </summary>
        private void UpdateIndexInfo()
        {
            if (InvokeRequired)
                Invoke(new Action(UpdateIndexInfo));
            else
            {
                Font font = (Font)btnIndexFont.Tag;
                string info = String.Format("{0}, {1}px", font.FontFamily.Name, font.Size);

                Bitmap newIndex = new Bitmap(picHeader.Width, picHeader.Height);
                using (Graphics g = Graphics.FromImage(newIndex))
                {
                    using (Brush textColor = new SolidBrush(this.colIndex.BackColor))
                    using (Brush shadow = new SolidBrush(this.colIndexBG.BackColor))
                    {
                        g.Clear(Color.DarkGray);
                        // Two shadow passes at (2,2) and (4,4), then the text at (3,3), leave a
                        // one-pixel shadow edge on both sides of each stroke.
                        g.DrawString(info, font, shadow, new PointF(2f, 2f));
                        g.DrawString(info, font, shadow, new PointF(4f, 4f));
                        g.DrawString(info, font, textColor, new PointF(3f, 3f));
                    }
                }

                this.SuspendLayout();
                if (picIndex.Image != null)
                    picIndex.Image.Dispose();
                picIndex.Image = newIndex;
                this.ResumeLayout();
            }
        }
        /// <summary>
        /// Opens a ColorDialog seeded with the panel's colour. Only on OK is the colour stored and
        /// the callback run, so cancelling leaves both the preview and the options unchanged.
        /// </summary>
        private void ChooseColor(Panel target, Action onChange)
        {
            if (target == null) return;

            ColorDialog cd = new ColorDialog();
            cd.Color = target.BackColor;
            if (cd.ShowDialog() == DialogResult.OK)
            {
                target.BackColor = cd.Color;
                if (onChange != null)
                    onChange();
            }
        }
        /// <summary>
        /// Seeds the dialog with the Font in the control's Tag, or with an 8pt regular generic
        /// monospace font when the Tag holds none. On OK the chosen font replaces the Tag.
        /// </summary>
        private void ChooseFont(Control ctrl, Action onChange)
        {
            if (ctrl == null) return;

            FontDialog fd = new FontDialog();
            fd.Font = (ctrl.Tag is Font)
                ? (Font)ctrl.Tag
                : new Font(FontFamily.GenericMonospace, 8f, FontStyle.Regular);
            if (fd.ShowDialog() == DialogResult.OK)
            {
                ctrl.Tag = fd.Font;
                if (onChange != null)
                    onChange();
            }
        }
        #endregion

        /// <summary>
        /// Reading builds a new SheetOptions from the controls each time. Writing reloads every
        /// control and both previews.
        /// </summary>
        public SheetOptions SheetOptions
        {
            get { return GetSheetOptions(); }
            set { SetSheetOptions(value); }
        }

        #region MAINFORM
        /// <summary>
        /// The designer also gives btnCancel DialogResult.Cancel and makes it the CancelButton, so
        /// Esc and a click both end with Cancel.
        /// </summary>
        private void btnCancel_Click(object sender, EventArgs e)
        {
            this.DialogResult = DialogResult.Cancel;
        }
        /// <summary>
        /// btnOK has no DialogResult in the designer, so this assignment is what closes the modal
        /// dialog with OK. Enter reaches it as the AcceptButton.
        /// </summary>
        private void btnOK_Click(object sender, EventArgs e)
        {
            this.DialogResult = DialogResult.OK;
        }
        #endregion
    }
}
