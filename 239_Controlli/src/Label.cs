/*
 * Label preset to Segoe UI at size 11 with a fixed height of 26.
 */
using System.Windows;
using System.Windows.Media;

namespace Controlli
{
    public class Label : System.Windows.Controls.Label
    {
        public Label()
        {
            FontFamily = new FontFamily("Segoe UI");
            FontSize = 11;
            Height = 26;
        }
    }
}
