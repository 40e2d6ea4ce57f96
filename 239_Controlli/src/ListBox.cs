namespace Controlli
{
    /// <summary>
    /// Adds nothing to the WPF ListBox; it behaves exactly like the base control.
    /// </summary>
    public class ListBox : System.Windows.Controls.ListBox
    {
    }
}
