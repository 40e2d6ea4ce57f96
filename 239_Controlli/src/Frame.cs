/*
 * Derives from the WPF Frame without adding or overriding any member.
 */
namespace Controlli
{
    public class Frame : System.Windows.Controls.Frame
    {
    }
}
