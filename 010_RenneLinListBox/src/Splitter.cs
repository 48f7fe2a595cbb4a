using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace RenneLin.Splitter
{
    using System.Windows.Forms;

    /// <summary>The look of the grip drawn in the middle of an AnimatorSplitter.</summary>
    public enum VisualStyles
    {
        /// <summary>A rounded, glassy blue bar.</summary>
        Aqua
    }

    /// <summary>
    /// A splitter that can fold away ControlToHide: ToggleState hides it (sliding it shut by
    /// AnimationStep pixels every AnimationDelay milliseconds when UseAnimations is on) or brings
    /// it back to its former size. With ExpandParentForm the form shrinks and grows by that size
    /// instead of the other controls taking up the room.
    /// </summary>
    public class AnimatorSplitter : System.Windows.Forms.Splitter
    {
        private readonly Timer _timer = new Timer();
        private Control _controlToHide;
        private bool _collapsed;
        private int _savedSize;
        private int _target;
        private int _animationDelay = 20;
        private int _animationStep = 20;
        private bool _useAnimations = true;
        private bool _expandParentForm;
        private Border3DStyle _borderStyle3D = Border3DStyle.Flat;
        private VisualStyles _visualStyle = VisualStyles.Aqua;

        public AnimatorSplitter()
        {
            SetStyle(ControlStyles.UserPaint | ControlStyles.AllPaintingInWmPaint | ControlStyles.OptimizedDoubleBuffer | ControlStyles.ResizeRedraw, true);
            _timer.Tick += (s, e) => AnimateStep();
        }

        /// <summary>The control ToggleState folds away and brings back.</summary>
        public Control ControlToHide { get { return _controlToHide; } set { _controlToHide = value; } }

        [DefaultValue(20)]
        public int AnimationDelay { get { return _animationDelay; } set { _animationDelay = Math.Max(1, value); } }

        [DefaultValue(20)]
        public int AnimationStep { get { return _animationStep; } set { _animationStep = Math.Max(1, value); } }

        [DefaultValue(true)]
        public bool UseAnimations { get { return _useAnimations; } set { _useAnimations = value; } }

        [DefaultValue(false)]
        public bool ExpandParentForm { get { return _expandParentForm; } set { _expandParentForm = value; } }

        [DefaultValue(Border3DStyle.Flat)]
        public Border3DStyle BorderStyle3D { get { return _borderStyle3D; } set { _borderStyle3D = value; Invalidate(); } }

        [DefaultValue(VisualStyles.Aqua)]
        public VisualStyles VisualStyle { get { return _visualStyle; } set { _visualStyle = value; Invalidate(); } }

        private bool Horizontal
        {
            get { return Dock == DockStyle.Top || Dock == DockStyle.Bottom; }
        }

        private int HiddenSize
        {
            get { return Horizontal ? _controlToHide.Height : _controlToHide.Width; }
            set
            {
                int delta = value - HiddenSize;
                if (Horizontal) _controlToHide.Height = value; else _controlToHide.Width = value;
                var form = FindForm();
                if (_expandParentForm && form != null)
                {
                    if (Horizontal) form.Height += delta; else form.Width += delta;
                }
            }
        }

        /// <summary>Folds ControlToHide away, or brings it back when it is folded.</summary>
        public void ToggleState()
        {
            if (_controlToHide == null)
                return;
            _timer.Stop();
            _collapsed = !_collapsed;
            if (_collapsed)
            {
                _savedSize = HiddenSize;
                _target = 0;
            }
            else
            {
                _controlToHide.Visible = true;
                _target = _savedSize;
            }
            if (_useAnimations && IsHandleCreated)
            {
                _timer.Interval = _animationDelay;
                _timer.Start();
            }
            else
            {
                HiddenSize = _target;
                Finish();
            }
            Invalidate();
        }

        private void AnimateStep()
        {
            int size = HiddenSize;
            int next = size < _target ? Math.Min(_target, size + _animationStep) : Math.Max(_target, size - _animationStep);
            HiddenSize = next;
            if (next == _target)
            {
                _timer.Stop();
                Finish();
            }
        }

        private void Finish()
        {
            if (_collapsed)
                _controlToHide.Visible = false;
        }

        protected override void OnDoubleClick(EventArgs e)
        {
            base.OnDoubleClick(e);
            ToggleState();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            var g = e.Graphics;
            using (var b = new SolidBrush(BackColor))
                g.FillRectangle(b, ClientRectangle);
            ControlPaint.DrawBorder3D(g, ClientRectangle, _borderStyle3D);
            g.SmoothingMode = SmoothingMode.AntiAlias;
            int length = Math.Min(60, (Horizontal ? Width : Height) - 4);
            int thick = Math.Max(2, (Horizontal ? Height : Width) - 2);
            if (length <= 0)
                return;
            var grip = Horizontal
                ? new Rectangle((Width - length) / 2, (Height - thick) / 2, length, thick)
                : new Rectangle((Width - thick) / 2, (Height - length) / 2, thick, length);
            using (var path = RenneLinDrawing.RoundRect(grip, Math.Max(1, thick / 2)))
            using (var b = new LinearGradientBrush(Rectangle.Inflate(grip, 1, 1), Color.FromArgb(166, 205, 255), Color.FromArgb(30, 110, 220), Horizontal ? LinearGradientMode.Vertical : LinearGradientMode.Horizontal))
                g.FillPath(b, path);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
                _timer.Dispose();
            base.Dispose(disposing);
        }
    }
}
