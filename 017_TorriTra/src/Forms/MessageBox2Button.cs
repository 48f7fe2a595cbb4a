using System;
using System.Drawing;

namespace TorriTra.Forms
{
    /// <summary>
    /// Helper class for rendering custom buttons.
    /// </summary>
    public class MessageBox2Button
    {
        /// <summary>
        /// Defaults for the constructors that take no colors. They are read when a button is
        /// created, so changing them affects only buttons created afterwards.
        /// </summary>
        private static Color _standardTextColor = SystemColors.ControlText;
        private static Color _standardBackColor = SystemColors.Control;

        /// <summary>
        /// Initializes a new instance of the <see cref="MessageBox2Button"/> class.
        /// </summary>
        /// <param name="text">The text.</param>
        /// <param name="tag">The tag.</param>
        /// <param name="type">The type.</param>
        /// <param name="textColor">Color of the text.</param>
        /// <param name="backColor">Color of the back.</param>
        public MessageBox2Button(string text, object tag, MessageBox2ButtonType type,
            Color textColor, Color backColor)
        {
            // Type and colors are stored but play no part in Equals or GetHashCode.
            this.Text = text;
            this.Tag = tag;
            this.Type = type;
            this.TextColor = textColor;
            this.BackColor = backColor;
        }
        /// <summary>
        /// Initializes a new instance of the <see cref="MessageBox2Button"/> class.
        /// </summary>
        /// <param name="text">The text.</param>
        /// <param name="tag">The tag.</param>
        public MessageBox2Button(string text, object tag) :
            this(text, tag, MessageBox2ButtonType.Normal, StandardTextColor, StandardBackColor)
        {
        }
        
        /// <summary>
        /// Initializes a new instance of the <see cref="MessageBox2Button"/> class.
        /// </summary>
        /// <param name="text">The text.</param>
        public MessageBox2Button(string text) :
            this(text, text, MessageBox2ButtonType.Normal, StandardTextColor, StandardBackColor)
        {
        }

        #region Serialized attributes
        private MessageBox2ButtonType type;
        /// <summary>
        /// Gets or sets the type.
        /// </summary>
        /// <value>The type.</value>
        public MessageBox2ButtonType Type
        {
            get { return this.type; }
            set { this.type = value; }
        }
        private string text;
        /// <summary>
        /// Gets or sets the text.
        /// </summary>
        /// <value>The text.</value>
        public string Text
        {
            get { return this.text; }
            set { this.text = value; }
        }
        /// <summary>
        /// Two buttons with the same text can be told apart by their tags, as long as the tags
        /// differ.
        /// </summary>
        private object tag;
        /// <summary>
        /// Gets or sets the tag.
        /// This value is being returned to the caller when the user pressed this button.
        /// </summary>
        /// <value>The tag.</value>
        public object Tag
        {
            get { return this.tag; }
            set { this.tag = value; }
        }
        private Color textColor;
        /// <summary>
        /// Gets or sets the color of the text.
        /// </summary>
        /// <value>The color of the text.</value>
        public Color TextColor
        {
            get { return this.textColor; }
            set { this.textColor = value; }
        }
        private Color backColor;
        /// <summary>
        /// Gets or sets the color of the back.
        /// </summary>
        /// <value>The color of the back.</value>
        public Color BackColor
        {
            get { return this.backColor; }
            set { this.backColor = value; }
        }
        #endregion

        /// <summary>
        /// Gets or sets the standard color of the button text.
        /// </summary>
        /// <value>The color of the standard button text.</value>
        public static Color StandardTextColor
        {
            get { return _standardTextColor; }
            set { _standardTextColor = value; }
        }

        /// <summary>
        /// Gets or sets the standard color of the button background.
        /// </summary>
        /// <value>The color of the standard background.</value>
        public static Color StandardBackColor
        {
            get { return _standardBackColor; }
            set { _standardBackColor = value; }
        }

        // Common buttons
        #region Common buttons
        /// <summary>
        /// Gets the button that has OK as its caption.
        /// </summary>
        /// <value>The "OK" button.</value>
        public static MessageBox2Button ButtonOK
        {
            // Every read returns a new instance with the current standard colors. Changing one
            // caller's button never alters another's. These buttons are built with the text-only
            // constructor, so their tag equals their caption.
            get { return new MessageBox2Button("OK"); }
        }

        /// <summary>
        /// Gets the button that has Cancel as its caption.
        /// </summary>
        /// <value>The "Cancel" button.</value>
        public static MessageBox2Button ButtonCancel
        {
            get { return new MessageBox2Button("Cancel"); }
        }

        /// <summary>
        /// Gets the button that has Retry as its caption.
        /// </summary>
        /// <value>The "Retry" button.</value>
        public static MessageBox2Button ButtonRetry
        {
            get { return new MessageBox2Button("Retry"); }
        }

        /// <summary>
        /// Gets the button that has Yes as its caption.
        /// </summary>
        /// <value>The "Yes" button.</value>
        public static MessageBox2Button ButtonYes
        {
            get { return new MessageBox2Button("Yes"); }
        }

        /// <summary>
        /// Gets the button that has No as its caption.
        /// </summary>
        /// <value>The "No" button.</value>
        public static MessageBox2Button ButtonNo
        {
            get { return new MessageBox2Button("No"); }
        }

        /// <summary>
        /// Gets the button that has Ignore as its caption.
        /// </summary>
        /// <value>The "Ignore" button.</value>
        public static MessageBox2Button ButtonIgnore
        {
            get { return new MessageBox2Button("Ignore"); }
        }

        /// <summary>
        /// Gets the button that has Abort as its caption.
        /// </summary>
        /// <value>The "Abort" button.</value>
        public static MessageBox2Button ButtonAbort
        {
            get { return new MessageBox2Button("Abort"); }
        }

        /// <summary>
        /// Gets a combination of buttons Abort-Retry-Ignore
        /// </summary>
        /// <value>A set of "Abort-Retry-Ignore" buttons.</value>
        public static MessageBox2Button[] AbortRetryIgnore
        {
            // A new array of new buttons is built on every read, so callers may modify it freely.
            get { return new MessageBox2Button[] { ButtonAbort, ButtonRetry, ButtonIgnore }; }
        }

        /// <summary>
        /// Gets the single button OK.
        /// </summary>
        /// <value>A set of "OK" buttons.</value>
        public static MessageBox2Button[] OK
        {
            get { return new MessageBox2Button[] { ButtonOK }; }
        }

        /// <summary>
        /// Gets a combination of buttons OK-Cancel.
        /// </summary>
        /// <value>A set of "OK-Cancel" buttons</value>
        public static MessageBox2Button[] OKCancel
        {
            get { return new MessageBox2Button[] { ButtonOK, ButtonCancel }; }
        }

        /// <summary>
        /// Gets a combination of buttons Retry-Cancel.
        /// </summary>
        /// <value>A set of "Retry-Cancel" buttons.</value>
        public static MessageBox2Button[] RetryCancel
        {
            get { return new MessageBox2Button[] { ButtonRetry, ButtonCancel }; }
        }

        /// <summary>
        /// Gets a combination of buttons Yes-No.
        /// </summary>
        /// <value>A set of "Yes-No" buttons.</value>
        public static MessageBox2Button[] YesNo
        {
            get { return new MessageBox2Button[] { ButtonYes, ButtonNo }; }
        }

        /// <summary>
        /// Gets a combination of buttons Yes-No-Cancel.
        /// </summary>
        /// <value>A set of "Yes-No-Cancel" buttons.</value>
        public static MessageBox2Button[] YesNoCancel
        {
            get { return new MessageBox2Button[] { ButtonYes, ButtonNo, ButtonCancel }; }
        }
        #endregion
        #region Helper methods
        /// <summary>
        /// Combines the hashes of Text and Tag to match Equals, which compares both. A null Tag
        /// leaves the Text hash alone. Type and colors are left out, so buttons that differ only in
        /// color hash alike.
        /// </summary>
        public override int GetHashCode()
        {
            if (this.Tag == null)
                return this.Text.GetHashCode();
            else
                return this.Text.GetHashCode() ^ this.Tag.GetHashCode();
        }

        /// <summary>
        /// Two buttons are equal when their texts match by string equality and their tags match by
        /// object.Equals. Two null tags count as equal.
        /// </summary>
        public override bool Equals(object obj)
        {
            if (obj == null || !(obj is MessageBox2Button))
                return false;
            else
                return this.Text.Equals((obj as MessageBox2Button).Text) &&
                    object.Equals(this.Tag, (obj as MessageBox2Button).Tag);
        }
        #endregion
    }
    
}
