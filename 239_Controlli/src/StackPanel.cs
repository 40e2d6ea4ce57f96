namespace Controlli
{
    /// <summary>
    /// Adds nothing to the WPF StackPanel; it behaves exactly like the base control.
    /// </summary>
    public class StackPanel : System.Windows.Controls.StackPanel
    {
    }
}
