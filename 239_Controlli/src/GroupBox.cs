/*
 * Derives from the WPF GroupBox without adding or overriding any member.
 */
using System.Printing;
using System.Windows;
using System.Windows.Controls;

namespace Controlli
{
    public class GroupBox : System.Windows.Controls.GroupBox
    {    
    }
}
