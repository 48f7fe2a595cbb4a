using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace RenneLin.TextBox
{
    using System.Windows.Forms;

    /// <summary>
    /// The edit box inside TextboxButton and RoundedTextbox: a borderless TextBox with a grey
    /// watermark text shown over it while it is empty and not focused, and a tooltip.
    /// </summary>
    internal sealed class WaterMarkedEdit : IDisposable
    {
        internal readonly System.Windows.Forms.TextBox Box = new System.Windows.Forms.TextBox();
        private readonly Label _waterMark = new Label();
        private readonly ToolTip _toolTip = new ToolTip();
        private string _toolTipText = "";

        internal WaterMarkedEdit(Control owner)
        {
            Box.BorderStyle = BorderStyle.None;
            _waterMark.AutoSize = false;
            _waterMark.BackColor = Color.Transparent;
            _waterMark.ForeColor = Color.Gray;
            _waterMark.UseMnemonic = false;
            _waterMark.Cursor = Cursors.IBeam;
            _waterMark.Click += (s, e) => Box.Focus();
            Box.TextChanged += (s, e) => UpdateWaterMark();
            Box.GotFocus += (s, e) => UpdateWaterMark();
            Box.LostFocus += (s, e) => UpdateWaterMark();
            Box.BackColorChanged += (s, e) => _waterMark.BackColor = Box.BackColor;
            owner.Controls.Add(_waterMark);
            owner.Controls.Add(Box);
            _waterMark.BringToFront();
        }

        internal string WaterMarkText
        {
            get { return _waterMark.Text; }
            set { _waterMark.Text = value ?? ""; UpdateWaterMark(); }
        }

        internal Color WaterMarkColor
        {
            get { return _waterMark.ForeColor; }
            set { _waterMark.ForeColor = value; }
        }

        internal string ToolTipText
        {
            get { return _toolTipText; }
            set
            {
                _toolTipText = value ?? "";
                _toolTip.SetToolTip(Box, _toolTipText);
                _toolTip.SetToolTip(_waterMark, _toolTipText);
            }
        }

        /// <summary>Places the box (and the watermark over it) in r.</summary>
        internal void Place(Rectangle r)
        {
            if (!Box.Multiline)
                r = new Rectangle(r.X, r.Y + Math.Max(0, (r.Height - Box.Height) / 2), r.Width, Box.Height);
            Box.Bounds = r;
            _waterMark.Bounds = new Rectangle(r.X, r.Y, r.Width, Math.Min(r.Height, Box.Font.Height + 2));
            _waterMark.TextAlign = Box.TextAlign == HorizontalAlignment.Center ? ContentAlignment.TopCenter
                : Box.TextAlign == HorizontalAlignment.Right ? ContentAlignment.TopRight : ContentAlignment.TopLeft;
        }

        private void UpdateWaterMark()
        {
            _waterMark.BackColor = Box.BackColor;
            _waterMark.Visible = Box.TextLength == 0 && !Box.Focused && _waterMark.Text.Length > 0;
        }

        internal bool WaterMarkShown
        {
            get { return _waterMark.Visible; }
        }

        public void Dispose()
        {
            _toolTip.Dispose();
        }
    }

    /// <summary>
    /// A text box with a button at its right end. A click on the button raises BTNButtonClicked.
    /// The button shows FilledButtonImage while there is text, UnFilledButtonImage while the box is
    /// empty and HoverButtonImage while the mouse is over it.
    /// </summary>
    [DefaultEvent("BTNButtonClicked")]
    public class TextboxButton : UserControl
    {
        private const int ButtonWidth = 24;
        private readonly WaterMarkedEdit _edit;
        private readonly ButtonPart _button;
        private readonly ToolTip _buttonToolTip = new ToolTip();
        private string _toolTipButton = "";
        private bool _buttonVisible = true;

        /// <summary>Raised when the button at the right end is clicked.</summary>
        public event EventHandler BTNButtonClicked;

        public TextboxButton()
        {
            SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw, true);
            _edit = new WaterMarkedEdit(this);
            _edit.Box.TextChanged += (s, e) => { OnTextChanged(e); _button.Invalidate(); };
            _button = new ButtonPart(this);
            Controls.Add(_button);
            Size = new Size(150, 26);
        }

        [Browsable(true)]
        [EditorBrowsable(EditorBrowsableState.Always)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
        public override string Text
        {
            get { return _edit.Box.Text; }
            set { _edit.Box.Text = value; }
        }

        public string WaterMarkText
        {
            get { return _edit.WaterMarkText; }
            set { _edit.WaterMarkText = value; }
        }

        public Color WaterMarkColor
        {
            get { return _edit.WaterMarkColor; }
            set { _edit.WaterMarkColor = value; }
        }

        public bool UseSystemPasswordChar
        {
            get { return _edit.Box.UseSystemPasswordChar; }
            set { _edit.Box.UseSystemPasswordChar = value; }
        }

        public HorizontalAlignment TextAlign
        {
            get { return _edit.Box.TextAlign; }
            set { _edit.Box.TextAlign = value; PerformLayout(); }
        }

        public bool ReadOnly
        {
            get { return _edit.Box.ReadOnly; }
            set { _edit.Box.ReadOnly = value; }
        }

        public bool MultiLine
        {
            get { return _edit.Box.Multiline; }
            set { _edit.Box.Multiline = value; PerformLayout(); }
        }

        public int MaxLength
        {
            get { return _edit.Box.MaxLength; }
            set { _edit.Box.MaxLength = value; }
        }

        public AutoCompleteMode AutoCompleteMode
        {
            get { return _edit.Box.AutoCompleteMode; }
            set { _edit.Box.AutoCompleteMode = value; }
        }

        public AutoCompleteSource AutoCompleteSource
        {
            get { return _edit.Box.AutoCompleteSource; }
            set { _edit.Box.AutoCompleteSource = value; }
        }

        /// <summary>The words offered while typing; Nothing leaves the list empty.</summary>
        public AutoCompleteStringCollection AutoCompleteCustomSource
        {
            get { return _edit.Box.AutoCompleteCustomSource; }
            set { _edit.Box.AutoCompleteCustomSource = value ?? new AutoCompleteStringCollection(); }
        }

        /// <summary>The tooltip of the text part.</summary>
        public string ToolTipTextbox
        {
            get { return _edit.ToolTipText; }
            set { _edit.ToolTipText = value; }
        }

        /// <summary>The tooltip of the button.</summary>
        public string ToolTipButton
        {
            get { return _toolTipButton; }
            set { _toolTipButton = value ?? ""; _buttonToolTip.SetToolTip(_button, _toolTipButton); }
        }

        [DefaultValue(true)]
        public bool ButtonVisible
        {
            get { return _buttonVisible; }
            set { _buttonVisible = value; _button.Visible = value; PerformLayout(); }
        }

        /// <summary>The button image while the box holds text.</summary>
        public Image FilledButtonImage { get { return _button.Filled; } set { _button.Filled = value; _button.Invalidate(); } }

        /// <summary>The button image while the box is empty.</summary>
        public Image UnFilledButtonImage { get { return _button.UnFilled; } set { _button.UnFilled = value; _button.Invalidate(); } }

        /// <summary>The button image while the mouse is over the button.</summary>
        public Image HoverButtonImage { get { return _button.Hover; } set { _button.Hover = value; _button.Invalidate(); } }

        public Color ButtonBorderColor { get { return _button.BorderColor; } set { _button.BorderColor = value; _button.Invalidate(); } }

        public int ButtonBorderSize { get { return _button.BorderSize; } set { _button.BorderSize = Math.Max(0, value); _button.Invalidate(); } }

        public Color ButtonMouseOverBackColor { get { return _button.OverBackColor; } set { _button.OverBackColor = value; } }

        public Color ButtonMouseDownBackColor { get { return _button.DownBackColor; } set { _button.DownBackColor = value; } }

        /// <summary>Raises BTNButtonClicked; the button part calls it on a click.</summary>
        private void RaiseBTNButtonClicked(EventArgs e)
        {
            var handler = BTNButtonClicked;
            if (handler != null)
                handler(this, e);
        }

        protected override void OnFontChanged(EventArgs e)
        {
            base.OnFontChanged(e);
            PerformLayout();
        }

        protected override void OnLayout(LayoutEventArgs e)
        {
            base.OnLayout(e);
            if (_edit == null || _button == null)
                return;
            int buttonSpace = _buttonVisible ? ButtonWidth + 2 : 0;
            _button.Bounds = new Rectangle(Width - 1 - ButtonWidth - 1, 2, ButtonWidth, Math.Max(0, Height - 4));
            _edit.Place(new Rectangle(5, 3, Math.Max(0, Width - 10 - buttonSpace), Math.Max(0, Height - 6)));
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                _edit.Dispose();
                _buttonToolTip.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>The button at the right end of a TextboxButton.</summary>
        private sealed class ButtonPart : Control
        {
            private readonly TextboxButton _owner;
            private bool _over;
            private bool _down;
            internal Image Filled, UnFilled, Hover;
            internal Color BorderColor = Color.Gray;
            internal int BorderSize = 1;
            internal Color OverBackColor = Color.Gainsboro;
            internal Color DownBackColor = Color.Silver;

            internal ButtonPart(TextboxButton owner)
            {
                _owner = owner;
                SetStyle(ControlStyles.UserPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.SupportsTransparentBackColor | ControlStyles.ResizeRedraw, true);
                BackColor = Color.Transparent;
                Cursor = Cursors.Hand;
            }

            protected override void OnMouseEnter(EventArgs e) { _over = true; Invalidate(); base.OnMouseEnter(e); }
            protected override void OnMouseLeave(EventArgs e) { _over = false; _down = false; Invalidate(); base.OnMouseLeave(e); }
            protected override void OnMouseDown(MouseEventArgs e) { _down = true; Invalidate(); base.OnMouseDown(e); }
            protected override void OnMouseUp(MouseEventArgs e) { _down = false; Invalidate(); base.OnMouseUp(e); }

            protected override void OnClick(EventArgs e)
            {
                base.OnClick(e);
                _owner.RaiseBTNButtonClicked(EventArgs.Empty);
            }

            protected override void OnPaint(PaintEventArgs e)
            {
                var g = e.Graphics;
                if (_down || _over)
                    using (var b = new SolidBrush(_down ? DownBackColor : OverBackColor))
                        g.FillRectangle(b, ClientRectangle);
                var image = _over && Hover != null ? Hover : (_owner.Text.Length > 0 ? Filled : UnFilled);
                if (image != null)
                {
                    int w = Math.Min(image.Width, Width), h = Math.Min(image.Height, Height);
                    g.DrawImage(image, new Rectangle((Width - w) / 2, (Height - h) / 2, w, h));
                }
                if (BorderSize > 0)
                    using (var p = new Pen(BorderColor, BorderSize))
                        g.DrawRectangle(p, BorderSize / 2, BorderSize / 2, Width - 1 - BorderSize / 2 * 2, Height - 1 - BorderSize / 2 * 2);
            }
        }
    }

    /// <summary>
    /// A text box in a rounded frame. The frame takes FocusedBoardColor while the box has the
    /// focus, unFocusedBoardColor otherwise, and unEnabledBoardColor (with unEnabledTextForeColor
    /// for the text) while the control is disabled.
    /// </summary>
    public class RoundedTextbox : UserControl
    {
        private readonly WaterMarkedEdit _edit;
        private Color _focusedBoardColor = Color.FromArgb(120, 183, 255);
        private Color _unFocusedBoardColor = Color.FromArgb(208, 213, 219);
        private Color _unEnabledBoardColor = Color.FromArgb(225, 225, 225);
        private Color _unEnabledTextForeColor = Color.FromArgb(124, 133, 142);

        public RoundedTextbox()
        {
            SetStyle(ControlStyles.UserPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw | ControlStyles.SupportsTransparentBackColor, true);
            _edit = new WaterMarkedEdit(this);
            _edit.Box.TextChanged += (s, e) => OnTextChanged(e);
            _edit.Box.GotFocus += (s, e) => Invalidate();
            _edit.Box.LostFocus += (s, e) => Invalidate();
            Size = new Size(150, 26);
        }

        [Browsable(true)]
        [EditorBrowsable(EditorBrowsableState.Always)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
        public override string Text
        {
            get { return _edit.Box.Text; }
            set { _edit.Box.Text = value; }
        }

        public string WaterMarkText
        {
            get { return _edit.WaterMarkText; }
            set { _edit.WaterMarkText = value; }
        }

        public Color WaterMarkColor
        {
            get { return _edit.WaterMarkColor; }
            set { _edit.WaterMarkColor = value; }
        }

        public string ToolTipTextbox
        {
            get { return _edit.ToolTipText; }
            set { _edit.ToolTipText = value; }
        }

        public bool UseSystemPasswordChar
        {
            get { return _edit.Box.UseSystemPasswordChar; }
            set { _edit.Box.UseSystemPasswordChar = value; }
        }

        public HorizontalAlignment TextAlign
        {
            get { return _edit.Box.TextAlign; }
            set { _edit.Box.TextAlign = value; PerformLayout(); }
        }

        public bool ReadOnly
        {
            get { return _edit.Box.ReadOnly; }
            set { _edit.Box.ReadOnly = value; }
        }

        public bool MultiLine
        {
            get { return _edit.Box.Multiline; }
            set { _edit.Box.Multiline = value; PerformLayout(); }
        }

        public int MaxLength
        {
            get { return _edit.Box.MaxLength; }
            set { _edit.Box.MaxLength = value; }
        }

        /// <summary>Enables or disables the box, switching its frame and text to the matching colours.</summary>
        [DefaultValue(true)]
        public bool EnabledCalc
        {
            get { return Enabled; }
            set { Enabled = value; }
        }

        public Color FocusedBoardColor { get { return _focusedBoardColor; } set { _focusedBoardColor = value; Invalidate(); } }

        public Color unFocusedBoardColor { get { return _unFocusedBoardColor; } set { _unFocusedBoardColor = value; Invalidate(); } }

        public Color unEnabledBoardColor { get { return _unEnabledBoardColor; } set { _unEnabledBoardColor = value; Invalidate(); } }

        public Color unEnabledTextForeColor { get { return _unEnabledTextForeColor; } set { _unEnabledTextForeColor = value; ApplyTextColor(); } }

        private void ApplyTextColor()
        {
            _edit.Box.ForeColor = Enabled ? ForeColor : _unEnabledTextForeColor;
        }

        protected override void OnEnabledChanged(EventArgs e)
        {
            base.OnEnabledChanged(e);
            ApplyTextColor();
            Invalidate();
        }

        protected override void OnForeColorChanged(EventArgs e)
        {
            base.OnForeColorChanged(e);
            ApplyTextColor();
        }

        protected override void OnFontChanged(EventArgs e)
        {
            base.OnFontChanged(e);
            PerformLayout();
        }

        protected override void OnLayout(LayoutEventArgs e)
        {
            base.OnLayout(e);
            if (_edit != null)
                _edit.Place(new Rectangle(6, 3, Math.Max(0, Width - 12), Math.Max(0, Height - 6)));
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            var color = !Enabled ? _unEnabledBoardColor : (_edit.Box.Focused ? _focusedBoardColor : _unFocusedBoardColor);
            using (var path = RenneLinDrawing.RoundRect(new Rectangle(0, 0, Width - 1, Height - 1), 4))
            {
                using (var b = new SolidBrush(_edit.Box.BackColor))
                    g.FillPath(b, path);
                using (var p = new Pen(color))
                    g.DrawPath(p, path);
            }
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
                _edit.Dispose();
            base.Dispose(disposing);
        }
    }

    /// <summary>A text box that shows WaterMarkText in WaterMarkColor while it is empty and not focused.</summary>
    public class TextboxWaterMaker : System.Windows.Forms.TextBox
    {
        private readonly Label _waterMark = new Label();

        public TextboxWaterMaker()
        {
            _waterMark.AutoSize = false;
            _waterMark.ForeColor = Color.Gray;
            _waterMark.BackColor = BackColor;
            _waterMark.UseMnemonic = false;
            _waterMark.Cursor = Cursors.IBeam;
            _waterMark.Location = new Point(1, 1);
            _waterMark.Click += (s, e) => Focus();
            Controls.Add(_waterMark);
            SizeWaterMark();
        }

        public string WaterMarkText
        {
            get { return _waterMark.Text; }
            set { _waterMark.Text = value ?? ""; UpdateWaterMark(); }
        }

        public Color WaterMarkColor
        {
            get { return _waterMark.ForeColor; }
            set { _waterMark.ForeColor = value; }
        }

        private void SizeWaterMark()
        {
            _waterMark.Size = new Size(Math.Max(0, ClientSize.Width - 2), Math.Max(0, Math.Min(ClientSize.Height - 2, Font.Height + 2)));
        }

        private void UpdateWaterMark()
        {
            _waterMark.BackColor = BackColor;
            _waterMark.Visible = TextLength == 0 && !Focused && _waterMark.Text.Length > 0;
        }

        protected override void OnTextChanged(EventArgs e) { UpdateWaterMark(); base.OnTextChanged(e); }
        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); UpdateWaterMark(); }
        protected override void OnLostFocus(EventArgs e) { base.OnLostFocus(e); UpdateWaterMark(); }
        protected override void OnBackColorChanged(EventArgs e) { base.OnBackColorChanged(e); UpdateWaterMark(); }
        protected override void OnFontChanged(EventArgs e) { base.OnFontChanged(e); SizeWaterMark(); }
        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); SizeWaterMark(); }
    }
}
