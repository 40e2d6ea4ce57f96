/*
 * Project-level menu type that adds no behaviour to the WPF Menu.
 */
namespace Controlli
{
    public class Menu : System.Windows.Controls.Menu
    {
        public Menu()
        {
        }
    }
}
