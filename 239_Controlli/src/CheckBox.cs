/*
 * A WPF check box preset to 24 units high, in Segoe UI at size 11, and aligned to the top left of
 * its container.
 */
using System.Windows.Media;

namespace Controlli
{
    public class CheckBox : System.Windows.Controls.CheckBox
    {
        public CheckBox() : base()
        {

            this.Height = 24;          
            this.FontFamily = new System.Windows.Media.FontFamily("Segoe UI");
            this.FontSize = 11;
            this.VerticalAlignment = System.Windows.VerticalAlignment.Top;
            this.HorizontalAlignment = System.Windows.HorizontalAlignment.Left;
        }
    }
}
