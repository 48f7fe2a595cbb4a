/*
 * An owner-drawn ListBox that draws a checkbox beside each item and keeps a list of checked row
 * indices, filled from a boolean column of a bound DataView, DataTable or DataSet. The constructor
 * wires MeasureItem, MouseDown, DataSourceChanged and DrawItem handlers and turns on user
 * painting. OnPaint then walks the items whose rectangles meet the clip area and calls OnDrawItem,
 * which reaches ImageListBox_DrawItem to draw the background, a rounded selection box or a
 * gradient divider, the checkbox and the text. A mouse press toggles an index in the shared
 * _CheckedIndices list and raises CheckChanged. Changing DataSource rebuilds that list from
 * CheckValueMember, so CheckValueMember must be set before DataSource is assigned. WndProc turns
 * each mouse-wheel message into a one-line scroll and repaints after scrolls, key presses and
 * item-list changes.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using System.Windows.Forms.VisualStyles;
using System.Runtime.InteropServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace RenneLin.ListBox
{
    public class BoundCheckListBox : System.Windows.Forms.ListBox
    {
        // Variables
        private CheckChangedEventHandler CheckChangedEvent;
        /// <summary>
        /// Positions in Items of the checked rows. InitCheckedIndices replaces it with a new list,
        /// so a list taken from CheckedIndices earlier stops tracking the control. Entries are not
        /// shifted when items are inserted or removed.
        /// </summary>
        private List<int> _CheckedIndices;
        /// <summary>
        /// Column name read from each bound row to decide whether that row starts out checked.
        /// </summary>
        private string _CheckValueMember;

        // Row divider
        private bool _RowDividerVisible;
        /// <summary>
        /// Pen width in pixels for the divider line; the setter keeps it within 1 to 10.
        /// </summary>
        private int _RowDividerWidth;
        private Color _RowDividerColor;
        /// <summary>
        /// End colour of the horizontal divider gradient; the start colour is _RowDividerColor.
        /// </summary>
        private Color _RowDividerColorGradient;

        // Row selection
        private Color _SelectedBackColor;
        private Color _SelectedBorderColor;
        /// <summary>
        /// Radius in pixels of the rounded selection box; the setter clamps it to 0 to 10.
        /// </summary>
        private int _SelectedCornerRadius;
        private Color _SelectedForeColor;
        private Font _SelectedFont;
        /// <summary>
        /// Horizontal offset in pixels from the row's left edge to the checkbox. It also shifts the
        /// text and the click hit box.
        /// </summary>
        private int _CheckPadding;
        /// <summary>
        /// When true, a press anywhere in a row toggles its check, not just a press on the box.
        /// </summary>
        private bool _CheckOnClick;

        /// <summary>
        /// Index is the item whose check was toggled, and e is the mouse press that toggled it.
        /// </summary>
        public delegate void CheckChangedEventHandler(int Index, MouseEventArgs e);
        /// <summary>
        /// The accessors forward to CheckChangedEvent, which BoundCheckListBox_MouseDown invokes
        /// after updating the checked list.
        /// </summary>
        public event CheckChangedEventHandler CheckChanged
        {
            add
            {
                this.CheckChangedEvent += value;
            }

            remove
            {
                this.CheckChangedEvent -= value;
            }
        }

        public BoundCheckListBox() : base()
        {
            MeasureItem += new MeasureItemEventHandler(this.ImageListBox_MeasureItem);
            this.MouseDown += new System.Windows.Forms.MouseEventHandler(this.BoundCheckListBox_MouseDown);
            this.DataSourceChanged += new EventHandler(this.BoundCheckListBox_DataSourceChanged);
            DrawItem += new DrawItemEventHandler(this.ImageListBox_DrawItem);

            _CheckValueMember = "";
            _RowDividerVisible = true;
            _RowDividerWidth = 1;
            _RowDividerColor = Color.FromArgb(194, 217, 240);
            _RowDividerColorGradient = Color.FromArgb(227, 235, 246);
            _SelectedBackColor = Color.FromArgb(255, 242, 199);
            _SelectedBorderColor = Color.Orange;
            _SelectedCornerRadius = 5;
            _SelectedForeColor = Color.FromKnownColor(KnownColor.WindowText);
            // Takes the font in effect at construction; a later change to Font does not update
            // SelectedFont.
            _SelectedFont = this.Font;
            _CheckPadding = 8;
            _CheckOnClick = false;

            // OwnerDrawFixed gives every row the same ItemHeight, and UserPaint routes all
            // painting through the OnPaint override instead of the native list box.
            DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            SetStyle(System.Windows.Forms.ControlStyles.OptimizedDoubleBuffer, true);
            SetStyle(System.Windows.Forms.ControlStyles.ResizeRedraw, true);
            SetStyle(System.Windows.Forms.ControlStyles.UserPaint, true);
            _CheckedIndices = new List<int>();

            // Rows are 22 px tall; the 14 px checkbox glyph is centred within this height in the
            // draw handler.
            this.ItemHeight = 22;
        }

        [System.ComponentModel.Category("Appearance")]
        [System.ComponentModel.DefaultValue(8)]
        [System.ComponentModel.Description("Gets or sets the padding between the left margin and the checkbox.")]
        public int CheckboxPadding
        {
            get
            {
                return this._CheckPadding;
            }

            set
            {
                this._CheckPadding = value;
                this.Invalidate();
            }
        }

        /// <summary>
        /// Returns the live list, so a caller that adds or removes indices changes what is drawn,
        /// but this neither repaints the control nor raises CheckChanged.
        /// </summary>
        [System.ComponentModel.Category("Data")]
        [System.ComponentModel.Browsable(false)]
        [System.ComponentModel.Description("Gets the collection of indices of the currently checked items.")]
        public List<int> CheckedIndices
        {
            get
            {
                return this._CheckedIndices;
            }
        }

        [System.ComponentModel.DefaultValue(true)]
        [System.ComponentModel.Category("Appearance")]
        [System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)]
        [System.ComponentModel.Description("Gets or sets the visibility of the row divider.")]
        public bool RowDividerVisible
        {
            get
            {
                return this._RowDividerVisible;
            }

            set
            {
                _RowDividerVisible = value;
                this.Invalidate();
            }
        }

        [System.ComponentModel.DefaultValue(1)]
        [System.ComponentModel.Category("Appearance")]
        [System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)]
        [System.ComponentModel.Description("Gets or sets the row divider width.")]
        public int RowDividerWidth
        {
            get
            {
                return this._RowDividerWidth;
            }

            set
            {
                // Any value outside 1 to 10 throws, and the stored width is left unchanged.
                if (value < 1 | value > 10)
                    throw new ArgumentOutOfRangeException("Width", "Invalid Property Assignment");
                this._RowDividerWidth = value;
                this.Invalidate();
            }
        }

        [System.ComponentModel.Category("Appearance")]
        [System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)]
        [System.ComponentModel.Description("Gets or sets the row divider color.")]
        public Color RowDividerColor
        {
            get
            {
                return this._RowDividerColor;
            }

            set
            {
                _RowDividerColor = value;
                this.Invalidate();
            }
        }

        [System.ComponentModel.Category("Appearance")]
        [System.ComponentModel.Description("Gets or sets the row divider gradient.")]
        public Color RowDividerColorGradient
        {
            get
            {
                return this._RowDividerColorGradient;
            }

            set
            {
                _RowDividerColorGradient = value;
                this.Invalidate();
            }
        }

        [System.ComponentModel.Category("Appearance")]
        [System.ComponentModel.DefaultValue(typeof(Color), "255, 242, 199")]
        [System.ComponentModel.Description("Gets or sets the back color of the selected row.")]
        public Color SelectedBackColor
        {
            get
            {
                return _SelectedBackColor;
            }

            // This setter does not call Invalidate, so the new colour appears the next time the
            // row is painted.
            set
            {
                _SelectedBackColor = value;
            }
        }

        [System.ComponentModel.Category("Appearance")]
        [System.ComponentModel.DefaultValue(typeof(Color), "Orange")]
        [System.ComponentModel.Description("Gets or sets the color of the border.")]
        public Color SelectedBorderColor
        {
            get
            {
                return _SelectedBorderColor;
            }

            set
            {
                _SelectedBorderColor = value;
            }
        }

        [System.ComponentModel.Category("Appearance")]
        [System.ComponentModel.DefaultValue(5)]
        [System.ComponentModel.Description("Gets or sets the size of the corner radius.")]
        public int SelectedCornerRadius
        {
            get
            {
                return _SelectedCornerRadius;
            }

            // Out-of-range values are clamped rather than rejected: 15 becomes 10 and -3 becomes
            // 0.
            set
            {
                if (value < 0)
                    _SelectedCornerRadius = 0;
                else if (value > 10)
                    _SelectedCornerRadius = 10;
                else
                {
                    _SelectedCornerRadius = value;
                }
            }
        }

        [System.ComponentModel.Category("Appearance")]
        [System.ComponentModel.DefaultValue(typeof(Color), "WindowText")]
        [System.ComponentModel.Description("Gets or sets the color of the selected rows text.")]
        public Color SelectedForeColor
        {
            get
            {
                return _SelectedForeColor;
            }

            set
            {
                _SelectedForeColor = value;
                this.Invalidate();
            }
        }

        [System.ComponentModel.Category("Appearance")]
        [System.ComponentModel.DefaultValue(typeof(Font), "Microsoft Sans Serif, 8.25pt")]
        [System.ComponentModel.Description("Gets or sets the font style of the selected row.")]
        public Font SelectedFont
        {
            get
            {
                return _SelectedFont;
            }

            set
            {
                _SelectedFont = value;
                this.Invalidate();
            }
        }

        /// <summary>
        /// Setting this does not rebuild the checked list; it is read only by InitCheckedIndices
        /// when DataSource changes.
        /// </summary>
        [System.ComponentModel.Category("Data")]
        [System.ComponentModel.Description("Gets or sets the name of the database field for data binding.")]
        public string CheckValueMember
        {
            get
            {
                return this._CheckValueMember;
            }

            set
            {
                this._CheckValueMember = value;
            }
        }

        [System.ComponentModel.Category("Behavior")]
        [System.ComponentModel.DefaultValue(false)]
        [System.ComponentModel.Description("Gets or sets if the control should automatically check the checkbox when clicked anywhere in the row.")]
        public bool CheckOnClick
        {
            get
            {
                return _CheckOnClick;
            }

            set
            {
                _CheckOnClick = value;
            }
        }

        /// <summary>
        /// The whole client area is cleared to BackColor, and only the items whose rectangles meet
        /// the clip area are redrawn. Selected rows get SelectedFont and the Selected state; all
        /// other rows get Font and the Default state.
        /// </summary>
        protected override void OnPaint(System.Windows.Forms.PaintEventArgs e)
        {
            e.Graphics.FillRectangle(new SolidBrush(this.BackColor), this.ClientRectangle);

            // The loop visits every item, including scrolled-off ones; their rectangles lie
            // outside the client area and fail the clip test.
            for (int i = 0, loopTo = this.Items.Count - 1; i <= loopTo; i++)
            {
                var ItemRectangle = this.GetItemRectangle(i);
                if (e.ClipRectangle.IntersectsWith(ItemRectangle))
                {
                    if (this.SelectedIndices.Contains(i))
                    {
                        this.OnDrawItem(new DrawItemEventArgs(e.Graphics, this.SelectedFont, ItemRectangle, i, DrawItemState.Selected));
                    }
                    else
                    {
                        this.OnDrawItem(new DrawItemEventArgs(e.Graphics, this.Font, ItemRectangle, i, DrawItemState.Default));
                    }
                }
            }
        }

        /// <summary>
        /// Bit flags for the corners to round. The composite values are sums, for example North = 2
        /// + 4 = 6, and RoundRectangle tests each single bit.
        /// </summary>
        private enum Corners
        {
            None = 0,
            NorthWest = 2,
            NorthEast = 4,
            SouthEast = 8,
            SouthWest = 16,
            All = 2 + 4 + 8 + 16,
            North = 2 + 4,
            South = 8 + 16,
            East = 4 + 8,
            West = 2 + 16
        }
        /// <summary>
        /// The whole body sits in a try with an empty catch, so any exception while drawing is
        /// swallowed and the row may be left partly drawn.
        /// </summary>
        private void ImageListBox_DrawItem(object sender, DrawItemEventArgs e)
        {
            try
            {
                // An index of -1 means there is no item to draw, and nothing is painted.
                if (e.Index > -1)
                {
                    e.Graphics.SmoothingMode = SmoothingMode.AntiAlias;
                    e.Graphics.FillRectangle(new SolidBrush(this.BackColor), e.Bounds);
                    // The row bounds are inset by one pixel on each side, so bounds (0, 22, 200,
                    // 22) give r = (1, 23, 198, 20). Both the selection box and the divider use r.
                    var r = new Rectangle(e.Bounds.X + 1, e.Bounds.Y + 1, e.Bounds.Width - 2, e.Bounds.Height - 2);

                    // The highlight is drawn only when the control is enabled. In a disabled
                    // control a selected row gets no box and falls through to the branches below.
                    if ((e.State & DrawItemState.Selected) == DrawItemState.Selected & this.Enabled)
                    {
                        using (var rPath = RoundRectangle(r, SelectedCornerRadius, Corners.All))
                        {
                            e.Graphics.FillPath(new SolidBrush(SelectedBackColor), rPath);
                            using (var p = new Pen(SelectedBorderColor, 1f))
                            {
                                e.Graphics.DrawPath(p, rPath);
                            }
                        }
                    }

                    else if ((e.State & DrawItemState.Disabled) == DrawItemState.Disabled)
                    {
                        // nothing
                    }

                    else if (_RowDividerVisible)
                    {
                        var linearGradient = new LinearGradientBrush(r, this._RowDividerColor, this._RowDividerColorGradient, LinearGradientMode.Horizontal);
                        checked
                        {
                            // The line is centred half its width above r.Bottom, using integer
                            // division: a width of 3 puts it at r.Bottom - 1, and a width of 1
                            // puts it on r.Bottom itself.
                            e.Graphics.DrawLine(new Pen(linearGradient, _RowDividerWidth), r.X, r.Bottom - _RowDividerWidth / 2, r.Right, r.Bottom - _RowDividerWidth / 2);
                        }
                    }

                    // This centres the 14 px checkbox vertically, plus one pixel. For bounds Y =
                    // 44 and height 22, top = 44 + 4 + 1 = 49.
                    int top = (int)Math.Round((double)e.Bounds.Y + (double)(e.Bounds.Height - 14) / 2d + 1d);
                    var p2 = new Point(e.Bounds.X + _CheckPadding, top);

                    bool isChecked = this._CheckedIndices.Contains(e.Index);

                    // In the CheckBoxState enum, adding 3 maps CheckedNormal to CheckedDisabled
                    // and UncheckedNormal to UncheckedDisabled, which is how the disabled look is
                    // chosen below.
                    int numericState = Conversions.ToInteger((isChecked ? CheckBoxState.CheckedNormal : CheckBoxState.UncheckedNormal));

                    // If the control is not enabled then draw a disabled checkbox
                    if (!this.Enabled)
                        numericState += 3;

                    CheckBoxRenderer.DrawCheckBox(e.Graphics, p2, (CheckBoxState)numericState);

                    // The text starts 14 + padding pixels to the right of r's left edge; with the
                    // default padding of 8 that is 22 px.
                    int num2 = 14 + _CheckPadding;
                    string text3 = "";
                    // In the designer, with no items, the control's Name is shown as the text.
                    if (Items.Count == 0 && this.Site is object && this.Site.DesignMode)
                    {
                        text3 = this.Name;
                    }
                    else if (Items[e.Index].GetType() == typeof(DataRowView))
                    {
                        // Only items whose exact type is DataRowView are read through
                        // DisplayMember; any other item uses ToString.
                        text3 = Conversions.ToString(((DataRowView)Items[e.Index])[this.DisplayMember]);
                    }

                    else
                    {
                        text3 = Items[e.Index].ToString();
                    }

                    // The text area is r shifted right by num2 and narrowed by the same amount, so
                    // it never overlaps the checkbox.
                    var layoutRectangle = (RectangleF)r;
                    layoutRectangle.X = layoutRectangle.X + num2;
                    layoutRectangle.Width = layoutRectangle.Width - num2;
                    // Text is kept to one line, centred vertically, and cut with an ellipsis at a
                    // word boundary when too long. A disabled control draws it in ForeColor with
                    // alpha 90; a selected row uses SelectedFont and SelectedForeColor.
                    var stringFormat = new StringFormat();
                    stringFormat.Alignment = StringAlignment.Near;
                    stringFormat.LineAlignment = StringAlignment.Center;
                    stringFormat.Trimming = StringTrimming.EllipsisWord;
                    stringFormat.FormatFlags = StringFormatFlags.NoWrap;

                    // If the control is not enabled then draw a faded out string
                    if (!this.Enabled)
                        e.Graphics.DrawString(text3, Font, new SolidBrush(Color.FromArgb(90, ForeColor)), layoutRectangle, stringFormat);
                    else if ((e.State & DrawItemState.Selected) == DrawItemState.Selected)
                        e.Graphics.DrawString(text3, SelectedFont, new SolidBrush(SelectedForeColor), layoutRectangle, stringFormat);
                    else
                    {
                        e.Graphics.DrawString(text3, Font, new SolidBrush(ForeColor), layoutRectangle, stringFormat);
                    }
                }
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Reports the fixed ItemHeight, so every measured row matches the height the draw and
        /// hit-test code expect.
        /// </summary>
        private void ImageListBox_MeasureItem(object sender, MeasureItemEventArgs e)
        {
            e.ItemHeight = this.ItemHeight;
        }

        /// <summary>
        /// Toggles a row's check when the press lands in its hit box, or anywhere in the row when
        /// CheckOnClick is set. The handler does not check e.Button, so any mouse button toggles.
        /// </summary>
        private void BoundCheckListBox_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            int index = this.IndexFromPoint(e.Location);
            if (index > -1)
            {
                var itemRectangle = this.GetItemRectangle(index);
                // The hit box is 22 × 22 px, starting at the padding from the row's left edge.
                // With padding 8 and a row at Y = 44, it covers x 8 to 29 and y 44 to 65, which is
                // wider than the 14 px glyph.
                var box = new Rectangle(itemRectangle.X + this.CheckboxPadding, itemRectangle.Y, 22, 22);
                if (box.Contains(e.Location) | this.CheckOnClick)
                {
                    // A row that is present is removed and one that is absent is added, so the
                    // list never holds the same index twice.
                    if (this.CheckedIndices.Contains(index))
                        this.CheckedIndices.Remove(index);
                    else
                    {
                        this.CheckedIndices.Add(index);
                    }

                    // Handlers run after the list is updated, so they see the new state. A local
                    // copy is taken so a handler removed during the call cannot make it null.
                    var handler = this.CheckChangedEvent;
                    if (handler is object)
                        handler(index, e);
                    // Only the toggled row is repainted.
                    Invalidate(itemRectangle);
                }
            }
        }

        /// <summary>
        /// Any change of DataSource discards the old checks and reads them again from the new
        /// source.
        /// </summary>
        private void BoundCheckListBox_DataSourceChanged(object sender, EventArgs e)
        {
            this.InitCheckedIndices();
        }

        /// <summary>
        /// Builds a new list by counting rows in enumeration order, so index i matches Items only
        /// when the list shows the same rows in the same order. A DataView is walked in its
        /// filtered and sorted order; a DataSet uses its first table. Rows whose value is DBNull
        /// stay unchecked. Any other DataSource type leaves the list empty.
        /// </summary>
        private void InitCheckedIndices()
        {
            try
            {
                _CheckedIndices = new List<int>();
                var i = 0;
                if (DataSource is DataView)
                {
                    foreach (DataRowView row in ((DataView)DataSource))
                    {
                        if (!Information.IsDBNull(row[this.CheckValueMember]))
                        {
                            // The VB conversion accepts numbers and strings, so 1 or "True" check
                            // a row and 0 or "False" leave it unchecked.
                            if (Conversions.ToBoolean(row[this.CheckValueMember]))
                                _CheckedIndices.Add(i);
                        }

                        i = checked(i + 1);
                    }
                }
                else if (DataSource is DataTable)
                {
                    foreach (DataRow row in ((DataTable)DataSource).Rows)
                    {
                        if (!Information.IsDBNull(row[this.CheckValueMember]))
                        {
                            if (Conversions.ToBoolean(row[this.CheckValueMember]))
                                _CheckedIndices.Add(i);
                        }

                        i = checked(i + 1);
                    }
                }
                else if (DataSource is DataSet)
                {
                    foreach (DataRow row in ((DataSet)DataSource).Tables[0].Rows)
                    {
                        if (!Information.IsDBNull(row[this.CheckValueMember]))
                        {
                            if (Conversions.ToBoolean(row[this.CheckValueMember]))
                                _CheckedIndices.Add(i);
                        }

                        i = checked(i + 1);
                    }
                }
            }
            catch (Exception ex)
            {
                // A missing column or a value that cannot be converted ends here. The exception is
                // rethrown with the original message appended, and _CheckedIndices keeps only the
                // indices added before the failure.
                throw new InvalidOperationException("Invalid CheckValueMemeber property assignment.\r\n" + ex.Message);
            }
        }

        /// <summary>
        /// Builds a closed path clockwise, starting on the top edge. Each requested corner becomes
        /// a quarter arc in a square of side 2 × radius, and each corner not requested stays
        /// square. A rectangle with zero or negative width or height yields an empty path.
        /// </summary>
        private System.Drawing.Drawing2D.GraphicsPath RoundRectangle(Rectangle r, int radius, Corners corners)
        {
            int num2;
            var path = new GraphicsPath();
            var flag = r.Width <= 0 | r.Height <= 0;
            if (flag)
                return path;
            else
            {
                // Example: r = (1, 23, 198, 20) and radius 5 give num2 = 10. The top line runs
                // from x = 11 to 189, and the first arc sits in the square x 189 to 199, y 23 to
                // 33. A radius of 0 yields a plain rectangle with no arcs.
                num2 = radius * 2;
                int num = (int)Conversions.ToInteger((Interaction.IIf((corners & Corners.NorthWest) == Corners.NorthWest, num2, 0)));
                int num3 = (int)Conversions.ToInteger((Interaction.IIf((corners & Corners.NorthEast) == Corners.NorthEast, num2, 0)));
                int num4 = (int)Conversions.ToInteger((Interaction.IIf((corners & Corners.SouthEast) == Corners.SouthEast, num2, 0)));
                int num5 = (int)Conversions.ToInteger((Interaction.IIf((corners & Corners.SouthWest) == Corners.SouthWest, num2, 0)));
                checked
                {
                    path.AddLine(r.Left + num, r.Top, r.Right - num3, r.Top);
                }

                flag = num3 > 0;
                if (flag)
                    path.AddArc(checked(Rectangle.FromLTRB(r.Right - num3, r.Top, r.Right, r.Top + num3)), -90f, 90f);
                checked
                {
                    path.AddLine(r.Right, r.Top + num3, r.Right, r.Bottom - num4);
                }

                flag = num4 > 0;
                if (flag)
                    path.AddArc(checked(Rectangle.FromLTRB(r.Right - num4, r.Bottom - num4, r.Right, r.Bottom)), 0f, 90f);
                checked
                {
                    path.AddLine(r.Right - num4, r.Bottom, r.Left + num5, r.Bottom);
                }

                flag = num5 > 0;
                if (flag)
                    path.AddArc(checked(Rectangle.FromLTRB(r.Left, r.Bottom - num5, r.Left + num5, r.Bottom)), 90f, 90f);
                checked
                {
                    path.AddLine(r.Left, r.Bottom - num5, r.Left, r.Top + num);
                }

                flag = num > 0;
                if (flag)
                    path.AddArc(checked(Rectangle.FromLTRB(r.Left, r.Top, r.Left + num, r.Top + num)), 180f, 90f);
                path.CloseFigure();
                return path;
            }
        }

        /// <summary>
        /// Used to send scroll messages to this control's own window handle from WndProc.
        /// </summary>
        [DllImport("user32.dll", CharSet = CharSet.Auto)]
        private static extern IntPtr SendMessage(IntPtr hWnd, int Msg, IntPtr wParam, IntPtr lParam);
        /// <summary>
        /// Win32 message and scroll-bar codes compared against in WndProc.
        /// </summary>
        private const int WM_ERASEBKGND = 0x14;
        private const int WM_MOUSEWHEEL = 0x20A;
        private const int WM_VSCROLL = 0x115;
        private const int SB_LINEUP = 0x0;
        private const int SB_LINEDOWN = 0x1;
        private const int WM_KEYDOWN = 0x100;
        private const int WM_KEYUP = 0x101;
        private const int LB_ADDSTRING = 0x180;
        private const int LB_INSERTSTRING = 0x181;
        private const int LB_DELETESTRING = 0x182;
        private const int LB_RESETCONTENT = 0x184;
        /// <summary>
        /// A wheel message is not passed to the base class. Instead, one WM_VSCROLL line step is
        /// sent, so each wheel message scrolls exactly one line however large its delta.
        /// </summary>
        protected override void WndProc(ref Message m)
        {
            int Msg = m.Msg;
            if (Msg == WM_MOUSEWHEEL)
            {
                // On little-endian platforms, bytes 2 and 3 hold the high word of WParam, which is
                // the signed wheel delta. A positive delta scrolls up and anything else scrolls
                // down.
                byte[] bytes = BitConverter.GetBytes(unchecked((int)m.WParam.ToInt64()));
                Int16 NotchCount = BitConverter.ToInt16(bytes, 0);
                Int16 NotchDirection = BitConverter.ToInt16(bytes, 2);

                if (NotchDirection > 0)
                    SendMessage(this.Handle, WM_VSCROLL, (System.IntPtr)SB_LINEUP, IntPtr.Zero);

                else
                    SendMessage(this.Handle, WM_VSCROLL, (System.IntPtr)SB_LINEDOWN, IntPtr.Zero);
            }
            else
            {
                // Scroll, key-down and item add, insert, delete and reset messages queue a repaint
                // of the whole control. The paint itself runs after base.WndProc has applied the
                // change, so the owner-drawn rows show the new scroll position and contents.
                if ((Msg == WM_VSCROLL | Msg == WM_KEYDOWN))
                    this.Invalidate();
                else if (Msg == LB_ADDSTRING | Msg == LB_INSERTSTRING | Msg == LB_DELETESTRING | Msg == LB_RESETCONTENT)
                {
                    this.Invalidate();
                }

                base.WndProc(ref m);
            }
        }
    }
}
