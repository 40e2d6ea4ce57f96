/*
 * A WPF combo box preset to 24 units high and aligned to the top left.
 */
using System.Windows;

namespace Controlli
{
    public class ComboBox : System.Windows.Controls.ComboBox
    {
        public ComboBox() : base()
        {
            this.Height = 24;
            this.VerticalAlignment = VerticalAlignment.Top;
            this.HorizontalAlignment = System.Windows.HorizontalAlignment.Left;
        }
    }
}
