/*
 * Turns a batch of video files into thumbnail-sheet images on a background thread while the form
 * shows progress. Files are queued from the options passed to the constructor (auto-start), from
 * the Open dialog or by drag-and-drop, and StartWork launches a worker that handles each file in
 * turn. The worker and the UI share the volatile flags: the button clears _keepRunning to cancel,
 * and the worker clears _working when the batch ends. Each Set* helper re-invokes itself on the UI
 * thread when called from the worker.
 */
using System;
using System.IO;
using System.Drawing;
using System.Drawing.Imaging;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Threading;
using MultiThumbnail;
using TorriTra.Forms;

namespace TorriTra.Media.ThumbSheetCreator
{
	public partial class MainForm : Form
	{
		SheetOptions _options;
		bool _isAutoStart;
		Thread _workThread;
		/// <summary>
		/// _working blocks a second worker and any drops; _keepRunning is polled during rendering
		/// and after each file; _fileSelection holds the worker while the save dialog is open.
		/// </summary>
		volatile bool _working = false;
		volatile bool _keepRunning = true;
		volatile bool _fileSelection = false;

		public MainForm(SheetOptions opts)
		{
			InitializeComponent();
			this._options = opts;

			SetInfo("", "");
			SetProgerssText(0, 0, 0, 0);
			this.SetProgress(0.0);

			// Set before StartWork so the worker sees it; cleared again when nothing was queued,
			// so later manual batches never exit the application.
			_isAutoStart = true;
			if (!StartWork())
				_isAutoStart = false;
		}

		private bool StartWork()
		{
			// Returns false when a batch is already running or the queue is empty, which tells the
			// constructor that no auto-start happened.
			if (_working)
				return false;
			else if (_options.InputFiles.Count == 0)
				return false;
			else
			{
				SetButtons(true);

				_working = true;
				_keepRunning = true;

				_workThread = new Thread(WorkThreadVoid);
				_workThread.IsBackground = true;
				_workThread.Priority = ThreadPriority.Normal;
				_workThread.Start();
				return true;
			}
		}

		private void WorkThreadVoid()
		{
			int count = _options.InputFiles.Count;
			// With 4 files each file covers 0.25 of the bar.
			double progressStep = 1.0 / Convert.ToDouble(count);

			for (int i = 0; i < count; i++)
			{
				this.SetProgress(Convert.ToDouble(i) * progressStep);
				this.SetProgerssText(i, count, 0, _options.ThumbColumns * _options.ThumbRows);

				try
				{
					string inpFile = _options.InputFiles[i];
					this.SetInfo(inpFile, "");

					string outFile = null;
					// The output name comes from the matching OutputFiles entry by index, then
					// from the automatic name, and otherwise from the user.
					if (i < _options.OutputFiles.Count)
					{
						// Declared outputfile
						outFile = _options.OutputFiles[i];
					}
					else if (_options.AutoOutputFilename)
					{
						// Automatic outputfile
						outFile = _options.GetAutoOutputFilename(inpFile);
					}
					else
					{
						// Select file
						Action selectOutfile = delegate()
						{
							SaveFileDialog sfd = new SaveFileDialog();
							sfd.Filter = _options.GetImageFormatFilter();
							sfd.FileName = _options.GetAutoOutputFilename(inpFile);
							sfd.InitialDirectory = Path.GetDirectoryName(inpFile);
							if (sfd.ShowDialog() == DialogResult.OK)
								outFile = sfd.FileName;
							else
								outFile = null;
							this._fileSelection = false;
						};

						// The flag is raised before the dialog runs on the UI thread, and the
						// delegate lowers it once a choice is made.
						this._fileSelection = true;
						this.Invoke(selectOutfile);
						while (this._fileSelection)
							Thread.Sleep(100);

						// Cancelling the save dialog skips this file and moves to the next one.
						if (string.IsNullOrEmpty(outFile))
							continue;
					}
					this.SetInfo(inpFile, outFile);

					// Run
					using (FFmpegMediaInfo mediaInfo = new FFmpegMediaInfo(inpFile))
					{
						Bitmap bmp = mediaInfo.GetThumbnailSheet(-1, _options, delegate(int p, int c)
						{
							// For file i=1 of 4 at thumbnail 6 of 12, (1 + 0.5) × 0.25 = 0.375,
							// which shows as 375 of 1000.
							this.SetProgress((Convert.ToDouble(i) + Convert.ToDouble(p) / Convert.ToDouble(c)) * progressStep);
							this.SetProgerssText(i, count, p, c);
							// Returning true asks the sheet renderer to stop once cancel has been
							// pressed.
							return !this._keepRunning;
						});

						// A JpegQuality of 0 falls back to the plain Bitmap.Save encoder.
						if (this._options.OutputFormat == ImageFormat.Jpeg && this._options.JpegQuality != 0)
							JpegImageFormatHelper.SaveAsJpeg(bmp, outFile, this._options.JpegQuality);
						else
							bmp.Save(outFile, _options.OutputFormat);
					}
				}
				catch (Exception ex)
				{
					// A failure is reported and the loop goes on with the next file.
					MessageBox.Show(ex.Message);
				}

				if (!_keepRunning)
					break;
			}

			// The -1 counts make the label read "Done!".
			this.SetProgerssText(0, -1, 0, -1);
			this.SetProgress(1.0);
			this.SetInfo("", "");

			// The queues are emptied so that the next batch's OutputFiles indexes line up with its
			// own inputs.
			_options.InputFiles.Clear();
			_options.OutputFiles.Clear();

			_working = false;
			this.SetButtons(false);
			// Only an auto-started batch can close the application, and only once.
			if (_isAutoStart && _options.AutoClose)
				Application.Exit();
			else
				_isAutoStart = false;
		}

		private void SetProgress(double fraction)
		{
			// Scales the fraction to the bar's 0–1000 range and clamps it.
			if (this.InvokeRequired)
				this.Invoke(new Action<double>(this.SetProgress), fraction);
			else
				this.proProgress.Value = Math.Min(proProgress.Maximum, Math.Max(0, Convert.ToInt32(fraction * 1000)));
		}

		private void SetInfo(string inpFile, string outFile)
		{
			if (this.InvokeRequired)
				this.Invoke(new Action<string, string>(this.SetInfo), inpFile, outFile);
		}

		private void SetProgerssText(int fileIndex, int fileCount, int thumbIndex, int thumbCount)
		{
			if (this.InvokeRequired)
				this.Invoke(new Action<int, int, int, int>(this.SetProgerssText), fileIndex, fileCount, thumbIndex, thumbCount);
			else
			{
				if (fileCount == 0 && thumbCount == 0)
					lblProgress.Text = "";
				else if (fileCount == -1 && thumbCount == -1)
					lblProgress.Text = "Done!";
				else
					lblProgress.Text = string.Format("File {0}/{1}, Thumbnail {2}/{3}",
						fileIndex + 1, fileCount, thumbIndex + 1, thumbCount);
			}
		}

		private void SetButtons(bool working)
		{
			if (this.InvokeRequired)
				this.Invoke(new Action<bool>(this.SetButtons), working);
			else
			{
				// One button serves as both Open and Cancel, depending on whether a batch is
				// running.
				btnCancel.Text = working ? "Cancel" : "Open";
				btnCancel.Tag = working;
				btnSettings.Enabled = !working;
			}
		}

		private string MethodString
		{
			get
			{
				return string.Format("{0}, {1}x{2} thumbs, {3}px width, {4}",
					_options.ForceExactTimePosition ? "Exact positions" : "Keyframes",
					_options.ThumbColumns, _options.ThumbRows,
					_options.ThumbWidth,
					_options.GetImageFormatName());
			}
		}

		private void btnCancel_Click(object sender, EventArgs e)
		{
			// Cancelling only lowers the flag; the worker stops at its next progress callback or
			// file boundary.
			if (_working)
				_keepRunning = false;
			else
			{
				OpenFileDialog dlg = new OpenFileDialog();
				dlg.Multiselect = true;
				dlg.Filter = "Video files (*.avi;*.mp4;*.mpg;*.mpeg;*.mkv;*.mov;*.flv;*.m4v)|*.avi;*.mp4;*.mpg;*.mpeg;*.mkv;*.mov;*.flv;*.m4v|All files (*.*)|*.*";
				dlg.FilterIndex = 0;
				dlg.Title = "Select video files";
				if (dlg.ShowDialog() == DialogResult.OK)
				{
					_options.InputFiles.AddRange(dlg.FileNames);
					StartWork();
				}
			}
		}

		private void btnSettings_Click(object sender, EventArgs e)
		{
			SheetOptionsForm dlg = new SheetOptionsForm(_options);
			if (dlg.ShowDialog() == DialogResult.OK)
			{
				_options = dlg.SheetOptions;
				// Accepted settings overwrite the shared options file.
				using (StreamWriter sw = new StreamWriter(Program.CommonOptionsFilename))
				{
					sw.Write(_options.ToOptionString());
				}
				SetInfo("", "");
			}
		}

		private void Form1_DragEnter(object sender, DragEventArgs e)
		{
			if (!_working && e.Data.GetDataPresent(DataFormats.FileDrop))
				e.Effect = DragDropEffects.Move;
			else
				e.Effect = DragDropEffects.None;
		}

		private void Form1_DragDrop(object sender, DragEventArgs e)
		{
			if (!_working && e.Data.GetDataPresent(DataFormats.FileDrop))
			{
				string[] files = (string[])e.Data.GetData(DataFormats.FileDrop);
				_options.InputFiles.AddRange(files);
				StartWork();
			}
		}
	}
}
