/*
 * A WPF Canvas subclass that adds no behaviour of its own.
 */
namespace Controlli
{
    public class Canvas : System.Windows.Controls.Canvas
    {
        public Canvas() : base()
        {
        }
    }
}
