namespace Controlli
{
    /// <summary>
    /// Adds nothing to the WPF TextBlock; it behaves exactly like the base control.
    /// </summary>
    public class TextBlock : System.Windows.Controls.TextBlock
    {
    }
}
