namespace Controlli
{
    /// <summary>
    /// Adds nothing to the WPF ToolBar; it behaves exactly like the base control.
    /// </summary>
    public class ToolBar : System.Windows.Controls.ToolBar
    {
    }
}
