namespace TorriTra.Media.ThumbSheetCreator
{
    partial class SheetOptionsForm
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        private void InitializeComponent()
        {
            this.optAutoClose = new System.Windows.Forms.CheckBox();
            this.optAutoOutputFilename = new System.Windows.Forms.CheckBox();
            this.label1 = new System.Windows.Forms.Label();
            this.optOutputFormat = new System.Windows.Forms.ComboBox();
            this.label2 = new System.Windows.Forms.Label();
            this.label3 = new System.Windows.Forms.Label();
            this.label4 = new System.Windows.Forms.Label();
            this.label5 = new System.Windows.Forms.Label();
            this.optJpegQuality = new System.Windows.Forms.NumericUpDown();
            this.optCols = new System.Windows.Forms.NumericUpDown();
            this.optRows = new System.Windows.Forms.NumericUpDown();
            this.optWidth = new System.Windows.Forms.NumericUpDown();
            this.optMargin = new System.Windows.Forms.NumericUpDown();
            this.label6 = new System.Windows.Forms.Label();
            this.optPadding = new System.Windows.Forms.NumericUpDown();
            this.lblPadding = new System.Windows.Forms.Label();
            this.btnHeaderFont = new System.Windows.Forms.Button();
            this.label9 = new System.Windows.Forms.Label();
            this.colHeader = new System.Windows.Forms.Panel();
            this.label10 = new System.Windows.Forms.Label();
            this.colBackground = new System.Windows.Forms.Panel();
            this.picHeader = new System.Windows.Forms.PictureBox();
            this.picIndex = new System.Windows.Forms.PictureBox();
            this.colIndex = new System.Windows.Forms.Panel();
            this.label8 = new System.Windows.Forms.Label();
            this.btnIndexFont = new System.Windows.Forms.Button();
            this.colIndexBG = new System.Windows.Forms.Panel();
            this.optThumbBorder = new System.Windows.Forms.CheckBox();
            this.colThumbBorder = new System.Windows.Forms.Panel();
            this.optForceExact = new System.Windows.Forms.CheckBox();
            this.btnCancel = new System.Windows.Forms.Button();
            this.btnOK = new System.Windows.Forms.Button();
            ((System.ComponentModel.ISupportInitialize)(this.optJpegQuality)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.optCols)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.optRows)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.optWidth)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.optMargin)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.optPadding)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.picHeader)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.picIndex)).BeginInit();
            this.SuspendLayout();
            // 
            // optAutoClose
            // 
            this.optAutoClose.AutoSize = true;
            this.optAutoClose.Location = new System.Drawing.Point(4, 6);
            this.optAutoClose.Name = "optAutoClose";
            this.optAutoClose.Size = new System.Drawing.Size(239, 17);
            this.optAutoClose.TabIndex = 0;
            this.optAutoClose.Text = "Cloase automatically when called by cmd line";
            this.optAutoClose.UseVisualStyleBackColor = true;
            // 
            // optAutoOutputFilename
            // 
            this.optAutoOutputFilename.AutoSize = true;
            this.optAutoOutputFilename.Location = new System.Drawing.Point(4, 29);
            this.optAutoOutputFilename.Name = "optAutoOutputFilename";
            this.optAutoOutputFilename.Size = new System.Drawing.Size(206, 17);
            this.optAutoOutputFilename.TabIndex = 1;
            this.optAutoOutputFilename.Text = "Choose output filename automatically";
            this.optAutoOutputFilename.UseVisualStyleBackColor = true;
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(1, 55);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(80, 13);
            this.label1.TabIndex = 501;
            this.label1.Text = "Output format:";
            // 
            // optOutputFormat
            // 
            this.optOutputFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.optOutputFormat.FormattingEnabled = true;
            this.optOutputFormat.Items.AddRange(new object[] {
            "Bitmap",
            "GIF",
            "JPEG",
            "PNG",
            "TIFF"});
            this.optOutputFormat.Location = new System.Drawing.Point(81, 52);
            this.optOutputFormat.Name = "optOutputFormat";
            this.optOutputFormat.Size = new System.Drawing.Size(98, 21);
            this.optOutputFormat.TabIndex = 2;
            // 
            // label2
            // 
            this.label2.AutoSize = true;
            this.label2.Location = new System.Drawing.Point(185, 55);
            this.label2.Name = "label2";
            this.label2.Size = new System.Drawing.Size(109, 13);
            this.label2.TabIndex = 502;
            this.label2.Text = "JPEG quality (0-100):";
            // 
            // label3
            // 
            this.label3.AutoSize = true;
            this.label3.Location = new System.Drawing.Point(1, 82);
            this.label3.Name = "label3";
            this.label3.Size = new System.Drawing.Size(100, 13);
            this.label3.TabIndex = 503;
            this.label3.Text = "Thumbnail columns:";
            // 
            // label4
            // 
            this.label4.AutoSize = true;
            this.label4.Location = new System.Drawing.Point(159, 82);
            this.label4.Name = "label4";
            this.label4.Size = new System.Drawing.Size(37, 13);
            this.label4.TabIndex = 504;
            this.label4.Text = "Rows:";
            // 
            // label5
            // 
            this.label5.AutoSize = true;
            this.label5.Location = new System.Drawing.Point(255, 82);
            this.label5.Name = "label5";
            this.label5.Size = new System.Drawing.Size(39, 13);
            this.label5.TabIndex = 505;
            this.label5.Text = "Width:";
            // 
            // optJpegQuality
            // 
            this.optJpegQuality.Location = new System.Drawing.Point(297, 53);
            this.optJpegQuality.Name = "optJpegQuality";
            this.optJpegQuality.Size = new System.Drawing.Size(55, 20);
            this.optJpegQuality.TabIndex = 3;
            this.optJpegQuality.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // optCols
            // 
            this.optCols.Location = new System.Drawing.Point(105, 80);
            this.optCols.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.optCols.Name = "optCols";
            this.optCols.Size = new System.Drawing.Size(40, 20);
            this.optCols.TabIndex = 4;
            this.optCols.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            this.optCols.Value = new decimal(new int[] {
            6,
            0,
            0,
            0});
            // 
            // optRows
            // 
            this.optRows.Location = new System.Drawing.Point(200, 80);
            this.optRows.Minimum = new decimal(new int[] {
            1,
            0,
            0,
            0});
            this.optRows.Name = "optRows";
            this.optRows.Size = new System.Drawing.Size(40, 20);
            this.optRows.TabIndex = 5;
            this.optRows.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            this.optRows.Value = new decimal(new int[] {
            6,
            0,
            0,
            0});
            // 
            // optWidth
            // 
            this.optWidth.Location = new System.Drawing.Point(297, 80);
            this.optWidth.Maximum = new decimal(new int[] {
            640,
            0,
            0,
            0});
            this.optWidth.Name = "optWidth";
            this.optWidth.Size = new System.Drawing.Size(55, 20);
            this.optWidth.TabIndex = 6;
            this.optWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // optMargin
            // 
            this.optMargin.Location = new System.Drawing.Point(52, 108);
            this.optMargin.Maximum = new decimal(new int[] {
            640,
            0,
            0,
            0});
            this.optMargin.Name = "optMargin";
            this.optMargin.Size = new System.Drawing.Size(55, 20);
            this.optMargin.TabIndex = 7;
            this.optMargin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            this.optMargin.Value = new decimal(new int[] {
            6,
            0,
            0,
            0});
            // 
            // label6
            // 
            this.label6.AutoSize = true;
            this.label6.Location = new System.Drawing.Point(1, 110);
            this.label6.Name = "label6";
            this.label6.Size = new System.Drawing.Size(43, 13);
            this.label6.TabIndex = 506;
            this.label6.Text = "Margin:";
            // 
            // optPadding
            // 
            this.optPadding.Location = new System.Drawing.Point(171, 108);
            this.optPadding.Maximum = new decimal(new int[] {
            640,
            0,
            0,
            0});
            this.optPadding.Name = "optPadding";
            this.optPadding.Size = new System.Drawing.Size(55, 20);
            this.optPadding.TabIndex = 8;
            this.optPadding.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            this.optPadding.Value = new decimal(new int[] {
            6,
            0,
            0,
            0});
            // 
            // lblPadding
            // 
            this.lblPadding.AutoSize = true;
            this.lblPadding.Location = new System.Drawing.Point(118, 110);
            this.lblPadding.Name = "lblPadding";
            this.lblPadding.Size = new System.Drawing.Size(49, 13);
            this.lblPadding.TabIndex = 507;
            this.lblPadding.Text = "Padding:";
            // 
            // btnHeaderFont
            // 
            this.btnHeaderFont.Location = new System.Drawing.Point(52, 133);
            this.btnHeaderFont.Name = "btnHeaderFont";
            this.btnHeaderFont.Size = new System.Drawing.Size(99, 23);
            this.btnHeaderFont.TabIndex = 10;
            this.btnHeaderFont.Text = "Change font...";
            this.btnHeaderFont.UseVisualStyleBackColor = true;
            // 
            // label9
            // 
            this.label9.AutoSize = true;
            this.label9.Location = new System.Drawing.Point(1, 138);
            this.label9.Name = "label9";
            this.label9.Size = new System.Drawing.Size(46, 13);
            this.label9.TabIndex = 509;
            this.label9.Text = "Header:";
            // 
            // colHeader
            // 
            this.colHeader.BackColor = System.Drawing.Color.Black;
            this.colHeader.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.colHeader.Location = new System.Drawing.Point(157, 133);
            this.colHeader.Name = "colHeader";
            this.colHeader.Size = new System.Drawing.Size(23, 23);
            this.colHeader.TabIndex = 11;
            this.colHeader.TabStop = true;
            // 
            // label10
            // 
            this.label10.AutoSize = true;
            this.label10.Location = new System.Drawing.Point(238, 110);
            this.label10.Name = "label10";
            this.label10.Size = new System.Drawing.Size(67, 13);
            this.label10.TabIndex = 508;
            this.label10.Text = "Background:";
            // 
            // colBackground
            // 
            this.colBackground.BackColor = System.Drawing.Color.White;
            this.colBackground.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.colBackground.Location = new System.Drawing.Point(312, 105);
            this.colBackground.Name = "colBackground";
            this.colBackground.Size = new System.Drawing.Size(23, 23);
            this.colBackground.TabIndex = 9;
            this.colBackground.TabStop = true;
            // 
            // picHeader
            // 
            this.picHeader.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.picHeader.Location = new System.Drawing.Point(188, 133);
            this.picHeader.Name = "picHeader";
            this.picHeader.Size = new System.Drawing.Size(177, 23);
            this.picHeader.TabIndex = 511;
            this.picHeader.TabStop = false;
            // 
            // picIndex
            // 
            this.picIndex.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.picIndex.Location = new System.Drawing.Point(213, 162);
            this.picIndex.Name = "picIndex";
            this.picIndex.Size = new System.Drawing.Size(152, 23);
            this.picIndex.TabIndex = 515;
            this.picIndex.TabStop = false;
            // 
            // colIndex
            // 
            this.colIndex.BackColor = System.Drawing.Color.White;
            this.colIndex.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.colIndex.Location = new System.Drawing.Point(157, 162);
            this.colIndex.Name = "colIndex";
            this.colIndex.Size = new System.Drawing.Size(23, 23);
            this.colIndex.TabIndex = 13;
            this.colIndex.TabStop = true;
            // 
            // label8
            // 
            this.label8.AutoSize = true;
            this.label8.Location = new System.Drawing.Point(1, 167);
            this.label8.Name = "label8";
            this.label8.Size = new System.Drawing.Size(39, 13);
            this.label8.TabIndex = 510;
            this.label8.Text = "Index:";
            // 
            // btnIndexFont
            // 
            this.btnIndexFont.Location = new System.Drawing.Point(52, 162);
            this.btnIndexFont.Name = "btnIndexFont";
            this.btnIndexFont.Size = new System.Drawing.Size(99, 23);
            this.btnIndexFont.TabIndex = 12;
            this.btnIndexFont.Text = "Change font...";
            this.btnIndexFont.UseVisualStyleBackColor = true;
            // 
            // colIndexBG
            // 
            this.colIndexBG.BackColor = System.Drawing.Color.Black;
            this.colIndexBG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.colIndexBG.Location = new System.Drawing.Point(184, 162);
            this.colIndexBG.Name = "colIndexBG";
            this.colIndexBG.Size = new System.Drawing.Size(23, 23);
            this.colIndexBG.TabIndex = 14;
            this.colIndexBG.TabStop = true;
            // 
            // optThumbBorder
            // 
            this.optThumbBorder.AutoSize = true;
            this.optThumbBorder.Location = new System.Drawing.Point(4, 194);
            this.optThumbBorder.Name = "optThumbBorder";
            this.optThumbBorder.Size = new System.Drawing.Size(150, 17);
            this.optThumbBorder.TabIndex = 15;
            this.optThumbBorder.Text = "Border on each Thumbnail";
            this.optThumbBorder.UseVisualStyleBackColor = true;
            // 
            // colThumbBorder
            // 
            this.colThumbBorder.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(64)))), ((int)(((byte)(64)))), ((int)(((byte)(64)))));
            this.colThumbBorder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            this.colThumbBorder.Location = new System.Drawing.Point(168, 191);
            this.colThumbBorder.Name = "colThumbBorder";
            this.colThumbBorder.Size = new System.Drawing.Size(23, 23);
            this.colThumbBorder.TabIndex = 16;
            this.colThumbBorder.TabStop = true;
            // 
            // optForceExact
            // 
            this.optForceExact.AutoSize = true;
            this.optForceExact.Location = new System.Drawing.Point(4, 220);
            this.optForceExact.Name = "optForceExact";
            this.optForceExact.Size = new System.Drawing.Size(311, 17);
            this.optForceExact.TabIndex = 17;
            this.optForceExact.Text = "Use exact time positions (better overview but much slower)";
            this.optForceExact.UseVisualStyleBackColor = true;
            // 
            // btnCancel
            // 
            this.btnCancel.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            this.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.btnCancel.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnCancel.Location = new System.Drawing.Point(4, 257);
            this.btnCancel.Name = "btnCancel";
            this.btnCancel.Size = new System.Drawing.Size(103, 34);
            this.btnCancel.TabIndex = 519;
            this.btnCancel.Text = "Cancel";
            this.btnCancel.UseVisualStyleBackColor = true;
            this.btnCancel.Click += new System.EventHandler(this.btnCancel_Click);
            // 
            // btnOK
            // 
            this.btnOK.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.btnOK.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.btnOK.Location = new System.Drawing.Point(262, 257);
            this.btnOK.Name = "btnOK";
            this.btnOK.Size = new System.Drawing.Size(103, 34);
            this.btnOK.TabIndex = 520;
            this.btnOK.Text = "OK";
            this.btnOK.UseVisualStyleBackColor = true;
            this.btnOK.Click += new System.EventHandler(this.btnOK_Click);
            // 
            // SheetOptionsForm
            // 
            this.AcceptButton = this.btnOK;
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.CancelButton = this.btnCancel;
            this.ClientSize = new System.Drawing.Size(363, 288);
            this.ControlBox = false;
            this.Controls.Add(this.btnOK);
            this.Controls.Add(this.btnCancel);
            this.Controls.Add(this.optForceExact);
            this.Controls.Add(this.colThumbBorder);
            this.Controls.Add(this.optThumbBorder);
            this.Controls.Add(this.colIndexBG);
            this.Controls.Add(this.picIndex);
            this.Controls.Add(this.colIndex);
            this.Controls.Add(this.label8);
            this.Controls.Add(this.btnIndexFont);
            this.Controls.Add(this.picHeader);
            this.Controls.Add(this.colBackground);
            this.Controls.Add(this.label10);
            this.Controls.Add(this.colHeader);
            this.Controls.Add(this.label9);
            this.Controls.Add(this.btnHeaderFont);
            this.Controls.Add(this.optPadding);
            this.Controls.Add(this.lblPadding);
            this.Controls.Add(this.optMargin);
            this.Controls.Add(this.label6);
            this.Controls.Add(this.optWidth);
            this.Controls.Add(this.optRows);
            this.Controls.Add(this.optCols);
            this.Controls.Add(this.optJpegQuality);
            this.Controls.Add(this.label5);
            this.Controls.Add(this.label4);
            this.Controls.Add(this.label3);
            this.Controls.Add(this.label2);
            this.Controls.Add(this.optOutputFormat);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.optAutoOutputFilename);
            this.Controls.Add(this.optAutoClose);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "SheetOptionsForm";
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Change default options";
            ((System.ComponentModel.ISupportInitialize)(this.optJpegQuality)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.optCols)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.optRows)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.optWidth)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.optMargin)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.optPadding)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.picHeader)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.picIndex)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.CheckBox optAutoClose;
        private System.Windows.Forms.CheckBox optAutoOutputFilename;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.ComboBox optOutputFormat;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.NumericUpDown optJpegQuality;
        private System.Windows.Forms.NumericUpDown optCols;
        private System.Windows.Forms.NumericUpDown optRows;
        private System.Windows.Forms.NumericUpDown optWidth;
        private System.Windows.Forms.NumericUpDown optMargin;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.NumericUpDown optPadding;
        private System.Windows.Forms.Label lblPadding;
        private System.Windows.Forms.Button btnHeaderFont;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.Panel colHeader;
        private System.Windows.Forms.Label label10;
        private System.Windows.Forms.Panel colBackground;
        private System.Windows.Forms.PictureBox picHeader;
        private System.Windows.Forms.PictureBox picIndex;
        private System.Windows.Forms.Panel colIndex;
        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.Button btnIndexFont;
        private System.Windows.Forms.Panel colIndexBG;
        private System.Windows.Forms.CheckBox optThumbBorder;
        private System.Windows.Forms.Panel colThumbBorder;
        private System.Windows.Forms.CheckBox optForceExact;
        private System.Windows.Forms.Button btnCancel;
        private System.Windows.Forms.Button btnOK;
    }
}
