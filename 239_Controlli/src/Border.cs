/*
 * A WPF Border subclass that adds no behaviour of its own.
 */
namespace Controlli
{
    public class Border : System.Windows.Controls.Border
    {
        public Border() : base()
        {
        }
    }
}
