/*
 * Derives from the WPF DatePicker without adding or overriding any member.
 */
using System.Windows;
using System.Windows.Controls;

namespace Controlli
{
    public class DatePicker : System.Windows.Controls.DatePicker
    {
    }
}
