/*
 * Derives from the WPF DataGrid without adding or overriding any member.
 */
using System.Windows.Controls;

namespace Controlli
{
    public class DataGrid : System.Windows.Controls.DataGrid
    {
    }
}
