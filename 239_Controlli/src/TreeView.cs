namespace Controlli
{
    /// <summary>
    /// Adds nothing to the WPF TreeView; it behaves exactly like the base control.
    /// </summary>
    public class TreeView : System.Windows.Controls.TreeView
    {
    }
}
