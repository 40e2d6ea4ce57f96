/*
 * Derives from the WPF Grid without adding or overriding any member.
 */
using System.Windows.Controls;

namespace Controlli
{
    public class Grid : System.Windows.Controls.Grid
    {
    }
}
