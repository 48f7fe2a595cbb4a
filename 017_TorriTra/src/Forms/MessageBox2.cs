/*
 * Shows a modal dialog with a text label above a row of buttons built from MessageBox2Button
 * values, and returns the value behind the clicked button. The two shorter overloads forward to
 * the detailed Show with system control colors. The detailed Show measures the text with GetSize
 * and lays the buttons from GetButtonControl left to right in a panel. It then sizes the client
 * area around the wider of the text and the panel, and centers the panel at the bottom. One shared
 * click handler reads the clicked value back from the button's Tag and closes the dialog.
 */
using System;
using System.Windows.Forms;
using System.Drawing;

namespace TorriTra.Forms {
    public static class MessageBox2 {
        #region Public stuff

        #region Overloads

        public static MessageBox2Button Show(string text, string caption, Font font, params MessageBox2Button[] buttons) {
            return Show(text, caption, font, 
                SystemColors.ControlText, SystemColors.Control, false, false, buttons);
        }
        public static MessageBox2Button Show(string text, string caption, Font font, bool topMost, bool showInTaskbar, params MessageBox2Button[] buttons) {
            return Show(text, caption, font, 
                SystemColors.ControlText, SystemColors.Control, topMost, showInTaskbar, buttons);
        }
        
        #endregion

        #region Most detailed Show method

        public static MessageBox2Button Show(string text, string caption, Font font, Color textColor, Color backColor, bool topMost, bool showInTaskbar, params MessageBox2Button[] buttons){
            // panel is both the outer margin and the spacing between buttons; gap separates the
            // text from the button row.
            int panel = 5;
            int gap = 10;
            int buttonHeight = 30;

            // A null or empty button list falls back to MessageBox2Button.OK, so the dialog always
            // has at least one way to answer.
            if (buttons == null || buttons.Length == 0)
                buttons = MessageBox2Button.OK;

            // Stays null unless a button's click handler runs, so closing the window from its
            // title bar returns null.
            MessageBox2Button result = null;
            System.EventHandler onButtonClick = null;

            using (Form form = new Form()) {
                #region Form properties

                form.Text = caption;
                form.ForeColor = textColor;
                form.BackColor = backColor;

                form.WindowState = FormWindowState.Normal;
                form.ShowInTaskbar = showInTaskbar;
                form.ShowIcon = false;
                form.FormBorderStyle = FormBorderStyle.FixedDialog;
                form.MinimizeBox = false;
                form.MaximizeBox = false;
                form.TopMost = topMost;
                form.StartPosition = FormStartPosition.CenterScreen;

                #endregion

                #region Text
                
                Size textSize = GetSize(text, font);

                #endregion
                
                #region Button panel

                Panel buttonPanel = new Panel();
                form.Controls.Add(buttonPanel);

                buttonPanel.Height = buttonHeight;
                int panelWidth = 0;

                foreach (MessageBox2Button button in buttons) {
                    Button buttonControl = GetButtonControl(button, buttonHeight);
                    buttonPanel.Controls.Add(buttonControl);

                    buttonControl.Top = 0;
                    // Buttons sit side by side: with widths 100 and 120, the first gets Left 0 and
                    // the second Left 105, leaving panelWidth at 230.
                    buttonControl.Left = panelWidth;

                    // A Default button answers Enter and a Cancel button answers Esc; if several
                    // buttons share a type, the last one wins.
                    if (button.Type == MessageBox2ButtonType.Default)
                        form.AcceptButton = buttonControl;
                    else if (button.Type == MessageBox2ButtonType.Cancel)
                        form.CancelButton = buttonControl;

                    //attach event: on button click set result and close
                    if (onButtonClick == null)
                        onButtonClick = delegate(object sender, EventArgs e) {
                            result = (sender as Button).Tag as MessageBox2Button;
                            form.DialogResult = DialogResult.OK;
                        };
                    buttonControl.Click += onButtonClick;

                    panelWidth += buttonControl.Width + panel;
                }
                
                // Drops the spacing added after the last button, so the example above gives a
                // panel 225 wide.
                buttonPanel.Width = panelWidth - panel;

                #endregion

                // With text measuring 300 by 40 and a panel 225 wide, the client area becomes 310
                // by 90 (5+300+5 wide, 5+40+10+30+5 high).
                form.ClientSize = new Size(panel + Math.Max(textSize.Width, buttonPanel.Width) + panel,
                                           panel + textSize.Height + gap + buttonHeight + panel);

                #region Place buttons and text

                // Centers the row horizontally and keeps a bottom margin equal to panel.
                buttonPanel.Left = (form.ClientSize.Width - buttonPanel.Width) / 2;
                buttonPanel.Top = form.ClientSize.Height - buttonPanel.Height - panel;

                Label textControl = new Label();
                textControl.Font = font;
                textControl.Text = text;
                textControl.ForeColor = textColor;
                textControl.BackColor = backColor;

                textControl.Top = panel;
                textControl.Left = panel;
                textControl.AutoSize = true;

                form.Controls.Add(textControl);

                #endregion

                // ShowDialog blocks until a button closes the form; the using block then disposes
                // the form and its controls before result is returned.
                form.ShowDialog();
            }

            return result;
        }

        #endregion

        #region Private helpers

        /// <summary>
        /// Measures on a throwaway 1x1 bitmap's Graphics and rounds each side up, so a width of
        /// 99.2 becomes 100.
        /// </summary>
        private static Size GetSize(string text, Font font) {
            SizeF textSizeF;
            using (Bitmap bmp = new Bitmap(1, 1))
                using (Graphics g = Graphics.FromImage(bmp)) {
                    textSizeF = g.MeasureString(text, font);
                }
            return new Size(Convert.ToInt32(Math.Ceiling(textSizeF.Width)), Convert.ToInt32(Math.Ceiling(textSizeF.Height)));
        }

        private static Button GetButtonControl(MessageBox2Button button, int height) {
            Button buttonControl = new Button();
            // Measured in the new button's own font, because that is the font the caption is drawn
            // in; width is then at least 100.
            Size textSize = GetSize(button.Text, buttonControl.Font);
            buttonControl.Height = height;
            buttonControl.Width = Math.Max(100, textSize.Width);
            buttonControl.Text = button.Text;
            // The Tag carries the source MessageBox2Button so the shared click handler can hand it
            // back as the result.
            buttonControl.Tag = button;
            buttonControl.ForeColor = button.TextColor;
            buttonControl.BackColor = button.BackColor;
            return buttonControl;
        }

        #endregion

        #endregion
    }
}
