using System;
using System.ComponentModel;
using System.Drawing;

namespace RenneLin.Components
{
    using System.Windows.Forms;

    /// <summary>
    /// Lets the user move a form by dragging TargetControl (a title bar, say); with
    /// MaximiseOnDoubleClick a double click on it maximises the form or restores it. The form is
    /// moved from the mouse position alone, with no window-system calls.
    /// </summary>
    public class DragControl : Component
    {
        private Control _targetControl;
        private bool _maximiseOnDoubleClick = true;
        private bool _dragging;
        private Point _grabOffset;

        /// <summary>The control a drag on which moves its form.</summary>
        public Control TargetControl
        {
            get { return _targetControl; }
            set
            {
                if (_targetControl != null)
                {
                    _targetControl.MouseDown -= Target_MouseDown;
                    _targetControl.MouseMove -= Target_MouseMove;
                    _targetControl.MouseUp -= Target_MouseUp;
                    _targetControl.DoubleClick -= Target_DoubleClick;
                }
                _targetControl = value;
                if (_targetControl != null)
                {
                    _targetControl.MouseDown += Target_MouseDown;
                    _targetControl.MouseMove += Target_MouseMove;
                    _targetControl.MouseUp += Target_MouseUp;
                    _targetControl.DoubleClick += Target_DoubleClick;
                }
            }
        }

        /// <summary>Whether a double click on TargetControl maximises or restores the form.</summary>
        [DefaultValue(true)]
        public bool MaximiseOnDoubleClick
        {
            get { return _maximiseOnDoubleClick; }
            set { _maximiseOnDoubleClick = value; }
        }

        private Form TargetForm
        {
            get
            {
                if (_targetControl == null)
                    return null;
                return _targetControl as Form ?? _targetControl.FindForm();
            }
        }

        private void Target_MouseDown(object sender, MouseEventArgs e)
        {
            var form = TargetForm;
            if (e.Button != MouseButtons.Left || form == null || form.WindowState == FormWindowState.Maximized)
                return;
            _dragging = true;
            var mouse = Control.MousePosition;
            _grabOffset = new Point(mouse.X - form.Left, mouse.Y - form.Top);
        }

        private void Target_MouseMove(object sender, MouseEventArgs e)
        {
            var form = TargetForm;
            if (!_dragging || form == null)
                return;
            if ((Control.MouseButtons & MouseButtons.Left) == 0)
            {
                _dragging = false;
                return;
            }
            var mouse = Control.MousePosition;
            form.Location = new Point(mouse.X - _grabOffset.X, mouse.Y - _grabOffset.Y);
        }

        private void Target_MouseUp(object sender, MouseEventArgs e)
        {
            _dragging = false;
        }

        private void Target_DoubleClick(object sender, EventArgs e)
        {
            var form = TargetForm;
            if (!_maximiseOnDoubleClick || form == null)
                return;
            _dragging = false;
            form.WindowState = form.WindowState == FormWindowState.Maximized ? FormWindowState.Normal : FormWindowState.Maximized;
        }
    }

    /// <summary>Fades a form out by lowering its Opacity step by step.</summary>
    public static class FormFadeTransition
    {
        /// <summary>How fast a fade runs.</summary>
        public enum FadeSpeedEnum
        {
            /// <summary>About half a second from full to none.</summary>
            Normal = 50
        }

        /// <summary>
        /// Starts fading the form out and returns at once; the form's Opacity falls to 0 over the
        /// time the speed gives. The form stays open (and see-through): closing it is the caller's.
        /// </summary>
        public static void fadeOut(Form form, FadeSpeedEnum speed)
        {
            if (form == null)
                throw new ArgumentNullException("form");
            var timer = new Timer { Interval = (int)speed };
            timer.Tick += (s, e) =>
            {
                if (form.IsDisposed || form.Opacity <= 0.1)
                {
                    timer.Stop();
                    timer.Dispose();
                    if (!form.IsDisposed)
                        form.Opacity = 0;
                    return;
                }
                form.Opacity -= 0.1;
            };
            timer.Start();
        }
    }
}
