/*
 * Derives from the WPF DockPanel without adding or overriding any member.
 */
namespace Controlli
{
    public class DockPanel : System.Windows.Controls.DockPanel
    {
    }
}
