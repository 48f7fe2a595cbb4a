namespace TorriTra.Forms
{
    /// <summary>
    /// How MessageBox2 treats a button: Default is the form's AcceptButton (Enter), Cancel its
    /// CancelButton (Esc), Normal neither.
    /// </summary>
    public enum MessageBox2ButtonType
    {
        Normal,
        Default,
        Cancel
    }
}
