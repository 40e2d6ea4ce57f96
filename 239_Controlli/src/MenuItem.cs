/*
 * Project-level menu item type that adds no behaviour to WPF MenuItem.
 */
namespace Controlli
{
    public class MenuItem : System.Windows.Controls.MenuItem
    {
        public MenuItem()
        {
        }
    }
}
